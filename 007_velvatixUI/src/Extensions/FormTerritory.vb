Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports System.Drawing
Imports velvatix.Helper

Namespace Extensions
''' <summary>
''' Persists a control's position and size to a per-layout XML file and reapplies them later. Save
''' writes a territory element whose location and size attributes Restore reads back, and both build
''' the file name the same way from the layout code. Both skip controls named "ComboPopup" and log
''' any exception instead of raising it.
''' </summary>
Module FormTerritory
    Sub SaveMyTerritory(ByVal theForm As Control, ByVal layoutCode As String)

        Try

            If theForm.Name = "ComboPopup" Then Exit Sub ' Do not save popup combo form

            Dim filename As String
            '
            Dim strTerritory As String = <territory>
                                             <location X=<%= theForm.Location.X %> Y=<%= theForm.Location.Y %>/>
                                             <size W=<%= theForm.Size.Width %> H=<%= theForm.Size.Height %>/>
                                         </territory>.ToString()
            '
            filename = FileRepository.FullLayoutFileName("territory_" & layoutCode)
            '
            My.Computer.FileSystem.WriteAllText(filename, strTerritory, False)
            '
        Catch ex As Exception
            '
            TextLogger.Log(ex)
            '
        End Try
    End Sub

    Sub RestoreMyTerritory(ByVal theForm As Control, ByVal layoutCode As String)
        Try

            If theForm.Name = "ComboPopup" Then Exit Sub

            If Context.velvatixContext.DebugMode Then Exit Sub ' Do not restore layout if developer is debugging

            Dim filename As String = FileRepository.FullLayoutFileName("territory_" & layoutCode)

            ' With no saved file yet, the form keeps its current bounds.
            If My.Computer.FileSystem.FileExists(filename) Then
                Dim strTerritory As String = My.Computer.FileSystem.ReadAllText(filename)
                Dim xmlTerritory As XElement = XElement.Parse(strTerritory)

                Dim X, Y As Integer
                X = xmlTerritory...<location>.@X.ToInteger()
                ' Negative coordinates are clamped, so a saved X of -20 restores as 0.
                X = Math.Max(X, 0)
                Y = xmlTerritory...<location>.@Y.ToInteger()
                Y = Math.Max(Y, 0)
                theForm.Location = New Point(X, Y)
                '
                Dim W, H As Integer
                W = xmlTerritory...<size>.@W.ToInteger()
                ' Enforces a minimum size of 500 by 300, so a saved 320 by 200 restores as 500 by
                ' 300.
                W = Math.Max(W, 500)
                H = xmlTerritory...<size>.@H.ToInteger()
                H = Math.Max(H, 300)
                theForm.Width = W
                theForm.Height = H

            End If

        Catch ex As Exception
            '
            TextLogger.Log(ex)
            '
        End Try
    End Sub

End Module
End Namespace
