' Builds the employee screen and handles the candidate picker that starts a new hire. The
' constructor creates the eight record buttons, starts from a blank employee and, when the
' arguments carry an ID, loads that record through _obj.GetBO. When a ValueSelector named Create
' closes, DialogClosed replaces the current employee with a new one coded from the code box,
' copies the chosen candidate's personal details into it, links the candidate back through its
' EmplCode and rebinds the form. Every other closing dialog goes to the base handler.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.HR
Imports velvatix.PBO.HR

Namespace HR
Partial Public Class EMPUI
  Inherits UIGenPart
#Region " Declaration "

    ''' <summary>The buttons that open the employee's records (certificates, assets, CV, events, contracts, relatives, insurance, health).</summary>
    Private WithEvents miniCER As Gizmox.WebGUI.Forms.Button
    Private WithEvents miniEAS As Gizmox.WebGUI.Forms.Button
    Private WithEvents miniECV As Gizmox.WebGUI.Forms.Button
    Private WithEvents miniEEV As Gizmox.WebGUI.Forms.Button
    Private WithEvents miniELC As Gizmox.WebGUI.Forms.Button
    Private WithEvents miniESN As Gizmox.WebGUI.Forms.Button
    Private WithEvents miniINS As Gizmox.WebGUI.Forms.Button
    Private WithEvents miniEHR As Gizmox.WebGUI.Forms.Button

    ''' <summary>The recruitment candidate the new employee is hired from, saved with the employee.</summary>
    Private _cdd As CDD

    ''' <summary>
    ''' Opens on the employee the arguments name, else on a blank one.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' The buttons are created only after InitializeComponent has run, so that call cannot
        ' reach them.
        miniCER = New Gizmox.WebGUI.Forms.Button With {.Name = "miniCER"}
        miniEAS = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEAS"}
        miniECV = New Gizmox.WebGUI.Forms.Button With {.Name = "miniECV"}
        miniEEV = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEEV"}
        miniELC = New Gizmox.WebGUI.Forms.Button With {.Name = "miniELC"}
        miniESN = New Gizmox.WebGUI.Forms.Button With {.Name = "miniESN"}
        miniINS = New Gizmox.WebGUI.Forms.Button With {.Name = "miniINS"}
        miniEHR = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEHR"}
        ' _EMP starts as a blank employee whether or not an ID follows; a Nothing args or an empty
        ' ID skips the load below.
        _EMP = EMP.BlankEMP
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub

#End Region

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If (Sender IsNot Nothing) AndAlso (TypeOf Sender Is ValueSelector) Then
                Dim Grid As ValueSelector = Sender
                If Grid.Name = "Create" Then
                    ' The employee is replaced before the dialog result is checked, so a cancelled
                    ' or empty pick still yields a new employee, bound without candidate data.
                    _EMP = EMP.NewEMP(EmplCodeKryptonTextBox.Text.Trim)
                    ' cdd, joiner
                    If Grid.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim _CodeInvoice As String = Grid.Code
                        If Not String.IsNullOrEmpty(_CodeInvoice) Then
                            ' _cdd keeps this candidate after the handler ends, as the one the
                            ' hire is tied to.
                            _cdd = CDD.GetCDD(_CodeInvoice)

                            ' Bind General properites
                            _cdd.EmplCode = _EMP.EmplCode
                            ' Only personal and contact fields are copied, and the candidate's
                            ' name lands in OtherName; fields not listed keep the values NewEMP
                            ' gave them.
                            _EMP.OtherName = _cdd.CddName
                            _EMP.CellPhone = _cdd.CellPhone
                            _EMP.CurrentAddr = _cdd.CurrentAddr
                            _EMP.CurrentCity = _cdd.CurrentCity
                            _EMP.Dob = _cdd.Dob
                            _EMP.Email = _cdd.Email
                            _EMP.Ethnic = _cdd.Ethnic
                            _EMP.Gender = _cdd.Gender
                            _EMP.HomeTel = _cdd.HomeTel
                            _EMP.IdCardNo = _cdd.IdCardNo
                            _EMP.Im = _cdd.Im
                            _EMP.MaritalStatus = _cdd.MaritalStatus
                            _EMP.Nationality = _cdd.Nationality
                            _EMP.Notes = _cdd.Notes
                            _EMP.PassportNo = _cdd.PassportNo
                            _EMP.PermanentAddr = _cdd.PermanentAddr
                            _EMP.PermanentCity = _cdd.PermanentCity
                        End If
                    End If
                    BindBO()
                Else
                    ' Other selectors return right after the base handler; the Exit Sub below
                    ' covers the Create path.
                    MyBase.DialogClosed(Sender, e)
                    Return
                End If
                Exit Sub
            End If
            MyBase.DialogClosed(Sender, e)
        Catch ex As Exception
            ' Any exception, including one raised while loading the candidate, is reported through
            ' SendMsg and does not propagate to the dialog.
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
