' Adjusts the column headers of a list view to the extension labels held by the LEX object. For
' each extension slot, a non-empty label becomes the header text and an empty one hides the column
' or its group of columns. Column positions are looked up by key through
' ListViewExtension.MyColumnHeaders, so the list view must already carry every key named here. Any
' failure is logged, and the columns not yet reached are left as they were.
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.LA
Imports System.Reflection
Imports System.Data.SqlClient
Imports velvatix.Helper
Module LQListExtension
    Public Sub Decorate_LQ_EXT_Labels(ByVal GridEX1 As Gizmox.WebGUI.Forms.ListView)
        Try
            Dim nIndex As Integer
            Dim oLex As velvatix.BO.LA.LEX
            Dim oColumns As Dictionary(Of String, Integer)
            ' Maps each column key to its index. Every lookup below uses the Dictionary indexer,
            ' so a key absent from the list view throws KeyNotFoundException and ends decoration
            ' at that point through the Catch.
            oColumns = ListViewExtension.MyColumnHeaders(GridEX1)
            ' All label texts below come from this single LEX instance.
            oLex = velvatix.BO.LA.LEX.GetLEX
            ' Free-text slots 0 to 4: a null or empty label hides the column instead of leaving a
            ' blank header. For example, LexExtDesc2 = "" hides ExtDesc2, while a text in
            ' LexExtDesc0 becomes ExtDesc0's header and its visibility is not changed.
            If Not String.IsNullOrEmpty(oLex.LexExtDesc0) Then
                nIndex = oColumns("ExtDesc0")
                GridEX1.Columns(nIndex).Text = oLex.LexExtDesc0
            Else
                ' The index is read in both branches, so the ExtDesc0 key is required whether or
                ' not the label is set.
                nIndex = oColumns("ExtDesc0")
                GridEX1.Columns(nIndex).Visible = False
            End If
            If Not String.IsNullOrEmpty(oLex.LexExtDesc1) Then
                nIndex = oColumns("ExtDesc1")
                GridEX1.Columns(nIndex).Text = oLex.LexExtDesc1
            Else
                nIndex = oColumns("ExtDesc1")
                GridEX1.Columns(nIndex).Visible = False
            End If
            If Not String.IsNullOrEmpty(oLex.LexExtDesc2) Then
                nIndex = oColumns("ExtDesc2")
                GridEX1.Columns(nIndex).Text = oLex.LexExtDesc2
            Else
                nIndex = oColumns("ExtDesc2")
                GridEX1.Columns(nIndex).Visible = False
            End If
            If Not String.IsNullOrEmpty(oLex.LexExtDesc3) Then
                nIndex = oColumns("ExtDesc3")
                GridEX1.Columns(nIndex).Text = oLex.LexExtDesc3
            Else
                nIndex = oColumns("ExtDesc3")
                GridEX1.Columns(nIndex).Visible = False
            End If
            If Not String.IsNullOrEmpty(oLex.LexExtDesc4) Then
                nIndex = oColumns("ExtDesc4")
                GridEX1.Columns(nIndex).Text = oLex.LexExtDesc4
            Else
                nIndex = oColumns("ExtDesc4")
                GridEX1.Columns(nIndex).Visible = False
            End If

            ' Date slots follow the same rule as the text slots, keyed ExtDate0 to ExtDate4.
            If Not String.IsNullOrEmpty(oLex.LexExtDate0) Then
                nIndex = oColumns("ExtDate0")
                GridEX1.Columns(nIndex).Text = oLex.LexExtDate0
            Else
                nIndex = oColumns("ExtDate0")
                GridEX1.Columns(nIndex).Visible = False
            End If
            If Not String.IsNullOrEmpty(oLex.LexExtDate1) Then
                nIndex = oColumns("ExtDate1")
                GridEX1.Columns(nIndex).Text = oLex.LexExtDate1
            Else
                nIndex = oColumns("ExtDate1")
                GridEX1.Columns(nIndex).Visible = False
            End If
            If Not String.IsNullOrEmpty(oLex.LexExtDate2) Then
                nIndex = oColumns("ExtDate2")
                GridEX1.Columns(nIndex).Text = oLex.LexExtDate2
            Else
                nIndex = oColumns("ExtDate2")
                GridEX1.Columns(nIndex).Visible = False
            End If
            If Not String.IsNullOrEmpty(oLex.LexExtDate3) Then
                nIndex = oColumns("ExtDate3")
                GridEX1.Columns(nIndex).Text = oLex.LexExtDate3
            Else
                nIndex = oColumns("ExtDate3")
                GridEX1.Columns(nIndex).Visible = False
            End If
            If Not String.IsNullOrEmpty(oLex.LexExtDate4) Then
                nIndex = oColumns("ExtDate4")
                GridEX1.Columns(nIndex).Text = oLex.LexExtDate4
            Else
                nIndex = oColumns("ExtDate4")
                GridEX1.Columns(nIndex).Visible = False
            End If

            ' Each document-number slot governs three columns. An empty label hides the number,
            ' its prefix and its datetime column, but a set label renames only the number column
            ' and leaves the prefix and datetime headers and visibility untouched.
            If Not String.IsNullOrEmpty(oLex.LexDocNumber1) Then
                nIndex = oColumns("DocNumber1")
                GridEX1.Columns(nIndex).Text = oLex.LexDocNumber1
            Else
                ' All three keys must exist for this branch; if DocNumPref1 is missing, DocNumber1
                ' is already hidden when the exception stops the run.
                nIndex = oColumns("DocNumber1")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("DocNumPref1")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("Doc1Datetime")
                GridEX1.Columns(nIndex).Visible = False
            End If
            If Not String.IsNullOrEmpty(oLex.LexDocNumber2) Then
                nIndex = oColumns("DocNumber2")
                GridEX1.Columns(nIndex).Text = oLex.LexDocNumber2
            Else
                nIndex = oColumns("DocNumber2")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("DocNumPref2")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("Doc2Datetime")
                GridEX1.Columns(nIndex).Visible = False
            End If
            If Not String.IsNullOrEmpty(oLex.LexDocNumber3) Then
                nIndex = oColumns("DocNumber3")
                GridEX1.Columns(nIndex).Text = oLex.LexDocNumber3
            Else
                nIndex = oColumns("DocNumber3")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("DocNumPref3")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("Doc3Datetime")
                GridEX1.Columns(nIndex).Visible = False
            End If
            If Not String.IsNullOrEmpty(oLex.LexDocNumber4) Then
                nIndex = oColumns("DocNumber4")
                GridEX1.Columns(nIndex).Text = oLex.LexDocNumber4
            Else
                nIndex = oColumns("DocNumber4")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("DocNumPref4")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("Doc4Datetime")
                GridEX1.Columns(nIndex).Visible = False
            End If
            ' For conversion slots, the conversion code text becomes the header of the amount
            ' column, and the code and rate columns are not touched. With an empty code, all three
            ' columns are hidden.
            If Not String.IsNullOrEmpty(oLex.Cv4ConvCode) Then
                nIndex = oColumns("Cv4Amt")
                GridEX1.Columns(nIndex).Text = oLex.Cv4ConvCode
            Else
                nIndex = oColumns("Cv4ConvCode")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("Cv4ConvRate")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("Cv4Amt")
                GridEX1.Columns(nIndex).Visible = False
            End If
            ' Same handling for the fifth conversion slot, keyed Cv5.
            If Not String.IsNullOrEmpty(oLex.Cv5ConvCode) Then
                nIndex = oColumns("Cv5Amt")
                GridEX1.Columns(nIndex).Text = oLex.Cv5ConvCode
            Else
                nIndex = oColumns("Cv5ConvCode")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("Cv5ConvRate")
                GridEX1.Columns(nIndex).Visible = False
                nIndex = oColumns("Cv5Amt")
                GridEX1.Columns(nIndex).Visible = False
            End If
        Catch ex As Exception
            ' Exceptions are logged and swallowed, so the caller gets no signal, and changes made
            ' before the failure stay applied.
            Call TextLogger.Log(ex)
        End Try
    End Sub
End Module
