' Ties a layout cell to one hosted control: the control's name, the control itself, lazily built
' view info for its caption and control areas, and read-only handling. Designer loading stores
' ControlName from the saved data. Assigning a control copies its name into ControlName, turns off
' its docking and then runs the subscription hook.
Imports System.Web.Configuration
Imports DevExpress.Utils.Serializing.Helpers
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace Layout
    Public Class LayoutControlItem
        Inherits BaseLayoutItem

#Region "Layout item"

        Public Sub New()
            MyBase.New(Nothing)
        End Sub

        Private _controlName As String

        ''' <summary>
        ''' ControlName comes only from the saved data. The control itself must be assigned
        ''' separately through the Control property.
        ''' </summary>
        Public Overrides Sub ApplyXtraPropertyInfo(Info As XtraPropertyInfo)
            MyBase.ApplyXtraPropertyInfo(Info)
            _controlName = Info.GetValueByKey("ControlName")
        End Sub

        Public Overrides ReadOnly Property TypeName As String
            Get
                Return "LayoutControlItem"
            End Get
        End Property

        ''' <summary>
        ''' The view info is created on first read and reused afterwards, so its areas refer to this
        ''' item for its whole life.
        ''' </summary>
        Public Overrides ReadOnly Property ViewInfo() As BaseLayoutItemViewInfo
            Get
                If _viewInfo Is Nothing Then
                    _viewInfo = New BaseLayoutItemViewInfo(Me)
                End If
                Return _viewInfo
            End Get
        End Property


        Public Overridable Property ControlName() As String
            Get
                Return _controlName
            End Get
            Set(value As String)
                _controlName = value
            End Set
        End Property

        ''' <summary>
        ''' Control property. Whene we assign some control to hitem, controlname is set as well.
        ''' </summary>
        Protected _control As Control

        Public Overridable Property Control() As Control
            Get
                Return _control
            End Get
            Set(value As Control)
                Try
                    ' RemoveControl runs only when a different control replaces an existing one.
                    ' Assigning the same control again skips it.
                    If Not _control Is Nothing AndAlso Not _control.Equals(value) Then
                        RemoveControl()
                    End If
                    _control = value
                    If Not _control Is Nothing Then
                        ControlName = _control.Name
                        ' Docking is turned off so the control keeps the bounds the layout gives
                        ' it instead of filling its container.
                        _control.Dock = Gizmox.WebGUI.Forms.DockStyle.None
                        SubscribeControlEvents()
                    End If
                Catch ex As Exception
                    ' Any exception is logged and swallowed, so the control may be stored even if
                    ' a later step failed.
                    TextLogger.Log(ex)
                End Try
            End Set
        End Property

#End Region

#Region "ReadOnly"

        ''' <summary>
        ''' Text boxes report their ReadOnly flag, and other controls report being disabled. A
        ''' control must be assigned, because _control is read directly when it is not a text box.
        ''' </summary>
        Protected Friend Overridable Function GetControlReadonlyStatus() As Boolean
            Dim textBox = TryCast(_control, TextBoxBase)
            If Not textBox Is Nothing Then

                Return textBox.ReadOnly
            End If
            Return Not _control.Enabled
        End Function


        Protected Overridable Sub UpdateControlReadonlyStatus(status As DefaultBoolean)
            ' A False status makes a text box read-only, while True or Default makes it editable.
            ' Controls that are not text boxes are left unchanged.
            Dim ro As Boolean = status = DefaultBoolean.False
            Dim textBox = TryCast(_control, TextBoxBase)
            If Not textBox Is Nothing AndAlso textBox.ReadOnly <> ro Then
                textBox.ReadOnly = ro
            End If
        End Sub
#End Region

#Region "Control events"

        Private Sub RemoveControl()
        End Sub

        Private Sub SubscribeControlEvents()
        End Sub



#End Region

        Public Overrides Sub Accept(visitor As BaseVisitor)
            If visitor.StartVisit(Me) Then
                visitor.Visit(Me)
            End If
            visitor.EndVisit(Me)
        End Sub


    End Class
End Namespace
