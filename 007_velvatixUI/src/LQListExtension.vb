' Relabels or hides the optional columns of a list view using captions from one object that
' LEX.GetLEX returns. Each non-empty caption becomes a column header, and each empty caption hides
' its column along with any companion columns. Columns are found by key name, so the grid must
' already hold every named column before the call. Any failure is logged and ends the pass, which
' leaves the columns handled so far changed and the rest untouched.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO.LA

Module LQListExtension


    ''' <summary>
    ''' This is an extension on the ListView, called as grid.Decorate_LQ_EXT_Labels(). It changes
    ''' only header text and visibility, never rows or column order.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Decorate_LQ_EXT_Labels(ByVal GridEX1 As Gizmox.WebGUI.Forms.ListView)

        Try

            Dim da As LEX
            ' Maps each column key to its index in GridEX1.Columns, and every lookup below goes
            ' through it. A key missing from the map throws KeyNotFoundException, which the catch
            ' turns into a logged, aborted pass.
            Dim Columns As Dictionary(Of String, Int32) = ListViewExtension.MyColumnHeaders(GridEX1)

            ' Every caption is read from this one object. If GetLEX returned Nothing, the first
            ' property read would throw and the error would be logged.
            da = LEX.GetLEX
            ' A caption that is Nothing or empty hides the column rather than leaving a blank
            ' header. For example, LexExtDesc0 = "" hides ExtDesc0, while a caption such as Ref
            ' becomes that column's header text.
            If Not String.IsNullOrEmpty(da.LexExtDesc0) Then
                GridEX1.Columns(Columns("ExtDesc0")).Text = da.LexExtDesc0
            Else
                GridEX1.Columns(Columns("ExtDesc0")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.LexExtDesc1) Then
                GridEX1.Columns(Columns("ExtDesc1")).Text = da.LexExtDesc1
            Else
                GridEX1.Columns(Columns("ExtDesc1")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.LexExtDesc2) Then
                GridEX1.Columns(Columns("ExtDesc2")).Text = da.LexExtDesc2
            Else
                GridEX1.Columns(Columns("ExtDesc2")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.LexExtDesc3) Then
                GridEX1.Columns(Columns("ExtDesc3")).Text = da.LexExtDesc3
            Else
                GridEX1.Columns(Columns("ExtDesc3")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.LexExtDesc4) Then
                GridEX1.Columns(Columns("ExtDesc4")).Text = da.LexExtDesc4
            Else
                GridEX1.Columns(Columns("ExtDesc4")).Visible = False
            End If

            ' The five date columns follow the same rule as the description columns, each keyed by
            ' its own caption.
            If Not String.IsNullOrEmpty(da.LexExtDate0) Then
                GridEX1.Columns(Columns("ExtDate0")).Text = da.LexExtDate0
            Else
                GridEX1.Columns(Columns("ExtDate0")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.LexExtDate1) Then
                GridEX1.Columns(Columns("ExtDate1")).Text = da.LexExtDate1
            Else
                GridEX1.Columns(Columns("ExtDate1")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.LexExtDate2) Then
                GridEX1.Columns(Columns("ExtDate2")).Text = da.LexExtDate2
            Else
                GridEX1.Columns(Columns("ExtDate2")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.LexExtDate3) Then
                GridEX1.Columns(Columns("ExtDate3")).Text = da.LexExtDate3
            Else
                GridEX1.Columns(Columns("ExtDate3")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.LexExtDate4) Then
                GridEX1.Columns(Columns("ExtDate4")).Text = da.LexExtDate4
            Else
                GridEX1.Columns(Columns("ExtDate4")).Visible = False
            End If

            ' An empty document caption hides three columns together: the number, its prefix and
            ' its date-time. As a result, the prefix and date-time columns stay visible only while
            ' the number column has a caption.
            If Not String.IsNullOrEmpty(da.LexDocNumber1) Then
                GridEX1.Columns(Columns("DocNumber1")).Text = da.LexDocNumber1
            Else
                GridEX1.Columns(Columns("DocNumber1")).Visible = False
                GridEX1.Columns(Columns("DocNumPref1")).Visible = False
                GridEX1.Columns(Columns("Doc1Datetime")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.LexDocNumber2) Then
                GridEX1.Columns(Columns("DocNumber2")).Text = da.LexDocNumber2
            Else
                GridEX1.Columns(Columns("DocNumber2")).Visible = False
                GridEX1.Columns(Columns("DocNumPref2")).Visible = False
                GridEX1.Columns(Columns("Doc2Datetime")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.LexDocNumber3) Then
                GridEX1.Columns(Columns("DocNumber3")).Text = da.LexDocNumber3
            Else
                GridEX1.Columns(Columns("DocNumber3")).Visible = False
                GridEX1.Columns(Columns("DocNumPref3")).Visible = False
                GridEX1.Columns(Columns("Doc3Datetime")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.LexDocNumber4) Then
                GridEX1.Columns(Columns("DocNumber4")).Text = da.LexDocNumber4
            Else
                GridEX1.Columns(Columns("DocNumber4")).Visible = False
                GridEX1.Columns(Columns("DocNumPref4")).Visible = False
                GridEX1.Columns(Columns("Doc4Datetime")).Visible = False
            End If

            ' A non-empty conversion code becomes the header of the amount column, not of the code
            ' column. When the code is empty, the code, rate and amount columns are all hidden.
            If Not String.IsNullOrEmpty(da.Cv4ConvCode) Then
                GridEX1.Columns(Columns("Cv4Amt")).Text = da.Cv4ConvCode
            Else
                GridEX1.Columns(Columns("Cv4ConvCode")).Visible = False
                GridEX1.Columns(Columns("Cv4ConvRate")).Visible = False
                GridEX1.Columns(Columns("Cv4Amt")).Visible = False
            End If
            If Not String.IsNullOrEmpty(da.Cv5ConvCode) Then
                GridEX1.Columns(Columns("Cv5Amt")).Text = da.Cv5ConvCode
            Else
                GridEX1.Columns(Columns("Cv5ConvCode")).Visible = False
                GridEX1.Columns(Columns("Cv5ConvRate")).Visible = False
                GridEX1.Columns(Columns("Cv5Amt")).Visible = False
            End If

        Catch ex As Exception
            ' The exception is logged instead of rethrown, so the caller never sees the failure.
            ' Columns changed before the failing step keep their new text or visibility.
            TextLogger.Log(ex)
        End Try

    End Sub

End Module
