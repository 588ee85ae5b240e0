' Turns layout text into drawing values: key=value strings like "Width=120, Height=45" become a
' Size or Point, and comma-separated numbers become a Padding. Captured digit text is converted
' through the ToInteger extension.
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Namespace Layout
Module TypeConverters
    Public Function ConvertToSize(SizeString As String) As Size
        ' Blank input falls through without a Return, so the function yields the default Size.
        If Not String.IsNullOrWhiteSpace(SizeString) Then

            ' The lookbehind needs the key and "=" right before the digits, ignoring case. At most
            ' four digits are taken, so "Width=12345" gives 1234.
            Dim WidthCaptureRegex = "(?<=Width\=)[0-9]{1,4}"
            Dim HeightCaptureRegex = "(?<=Height\=)[0-9]{1,4}"

            Dim WidthString = Regex.Match(SizeString, WidthCaptureRegex, RegexOptions.IgnoreCase).Value
            Dim HeightString = Regex.Match(SizeString, HeightCaptureRegex, RegexOptions.IgnoreCase).Value

            Dim Width = WidthString.ToInteger
            Dim Height = HeightString.ToInteger

            Return New Size(Width, Height)
        End If

    End Function

    Public Function ConvertToPoint(PointString As String) As Point
        If Not String.IsNullOrWhiteSpace(PointString) Then
            Dim XCaptureRegex = "(?<=X\=)[0-9]{1,4}"
            Dim YCaptureRegex = "(?<=Y\=)[0-9]{1,4}"

            Dim X_String = Regex.Match(PointString, XCaptureRegex, RegexOptions.IgnoreCase).Value
            Dim Y_String = Regex.Match(PointString, YCaptureRegex, RegexOptions.IgnoreCase).Value
            Dim X = X_String.ToInteger
            Dim Y = Y_String.ToInteger

            Return New Point(X, Y)
        End If
    End Function

    Public Function ConvertToPadding(PaddingString As String) As Padding
        If Not String.IsNullOrWhiteSpace(PaddingString) Then
            ' Spaces are stripped first. Four parts go to the four-argument constructor in order,
            ' one part sets every side, and any other count, such as "3,4", gives Padding(0).
            Dim Paddings() As String = PaddingString.Replace(" ", String.Empty).Split(",")
            If Paddings.Count = 4 Then
                Return New Padding(Paddings(0).ToInteger, Paddings(1).ToInteger, Paddings(2).ToInteger, Paddings(3).ToInteger)
            ElseIf Paddings.Count = 1 Then
                Return New Padding(Paddings(0).ToInteger)
            Else
                Return New Padding(0)
            End If
        End If
    End Function

End Module
End Namespace
