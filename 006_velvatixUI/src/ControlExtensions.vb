' Extension methods over a Gizmox WebGUI control tree. MyKryptonTextBoxes, MyTitles and MyLabels
' each create one list and pass it to a private recursive scanner. The scanner walks children
' depth-first, adds matching controls and stops descending at matches and at listed leaf-like
' control types. MyUIPart instead walks upward through Parent links. No state is kept between
' calls.
Partial Public Module ControlExtensions
    ''' <summary>
    ''' Returns all pControls' children (but deeply) which are TextBox
    ''' </summary>
    ''' <param name="pControl"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function MyKryptonTextBoxes(pControl As Gizmox.WebGUI.Forms.Control) As List(Of Gizmox.WebGUI.Forms.TextBox)
        ' Results come back in depth-first pre-order, following each container's Controls order.
        Dim lList As New List(Of Gizmox.WebGUI.Forms.TextBox)
        Scan(pControl, lList)
        Return lList
    End Function
    ' + Scan
    Private Sub Scan(ctr As Gizmox.WebGUI.Forms.Control, ByRef list As List(Of Gizmox.WebGUI.Forms.TextBox))
        If ctr Is Nothing Then Return

        ' A TextBox is collected but never descended into, so any controls nested inside it are
        ' not scanned.
        If TypeOf ctr Is Gizmox.WebGUI.Forms.TextBox Then
            list.Add(ctr)
            Return
        End If

        ' These types are treated as leaves and their children are skipped. RadioButton is not in
        ' this list, so its children are still scanned here, unlike in the other scanners.
        If TypeOf ctr Is Gizmox.WebGUI.Forms.Label OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.LinkLabel OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.Label OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.ListBox OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.DataGridView OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.CheckBox OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.ComboBox OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.CheckBox Then
            Return
        End If
        If Not ctr.Controls Is Nothing Then
            ' Each child is passed on as Object and converted to Control implicitly by the
            ' recursive call.
            For Each itm As Object In ctr.Controls
                Scan(itm, list)
            Next
        End If
    End Sub


    ''' <summary>
    ''' Get all titles (labels with CustomStyle = stTitle)
    ''' </summary>
    ''' <param name="pControl"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function MyTitles(pControl As Gizmox.WebGUI.Forms.Control) As List(Of Gizmox.WebGUI.Forms.Label)
        Dim lList As New List(Of Gizmox.WebGUI.Forms.Label)
        ScanTitle(pControl, lList)
        Return lList
    End Function
    Private Sub ScanTitle(ctr As Gizmox.WebGUI.Forms.Control, ByRef list As List(Of Gizmox.WebGUI.Forms.Label))
        If ctr Is Nothing Then Return

        ' Every Label stops the descent, whether or not it matches. A Label with any other
        ' CustomStyle is skipped along with its children.
        If TypeOf ctr Is Gizmox.WebGUI.Forms.Label Then
            If (TryCast(ctr, Gizmox.WebGUI.Forms.Label).CustomStyle = "stTitle") Then
                list.Add(ctr)
            End If
            Return
        End If

        ' Label has already returned above, so only the other types in this list act as stop
        ' points here.
        If TypeOf ctr Is Gizmox.WebGUI.Forms.Label OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.LinkLabel OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.ListBox OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.DataGridView OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.CheckBox OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.ComboBox OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.RadioButton Then
            Return
        End If

        If Not ctr.Controls Is Nothing Then
            For Each itm As Object In ctr.Controls
                ScanTitle(itm, list)
            Next
        End If
    End Sub


    ''' <summary>
    ''' Get all Labels deeply (also LinkLabels)
    ''' </summary>
    ''' <param name="pControl"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function MyLabels(pControl As Gizmox.WebGUI.Forms.Control) As List(Of Gizmox.WebGUI.Forms.Label)
        Dim lList As New List(Of Gizmox.WebGUI.Forms.Label)
        ScanLabels(pControl, lList)
        Return lList
    End Function
    Private Sub ScanLabels(ctr As Gizmox.WebGUI.Forms.Control, ByRef list As List(Of Gizmox.WebGUI.Forms.Label))
        ' A null control ends this branch quietly, so a null root yields an empty list.
        If ctr Is Nothing Then Return

        ' Both label kinds are collected and not descended into.
        If TypeOf ctr Is Gizmox.WebGUI.Forms.Label OrElse _
           TypeOf ctr Is Gizmox.WebGUI.Forms.LinkLabel Then
            list.Add(ctr)
            Return
        End If

        ' Labels and LinkLabels have already returned above, so only ListBox, DataGridView,
        ' CheckBox, ComboBox and RadioButton stop the descent at this point.
        If TypeOf ctr Is Gizmox.WebGUI.Forms.Label OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.LinkLabel OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.ListBox OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.DataGridView OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.CheckBox OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.ComboBox OrElse _
            TypeOf ctr Is Gizmox.WebGUI.Forms.RadioButton Then
            Return
        End If

        If Not ctr.Controls Is Nothing Then
            For Each itm As Object In ctr.Controls
                ScanLabels(itm, list) 'recursif
            Next
        End If
    End Sub


    ''' <summary>
    ''' Give the parent UIPart of this control (where pControl is, into a UIPart[if any])
    ''' </summary>
    ''' <param name="pControl"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function MyUIPart(pControl As Gizmox.WebGUI.Forms.Control) As UIPart
        If pControl Is Nothing Then Return Nothing

        ' The control itself counts, so this returns the nearest UIPart among the control and its
        ' ancestors. For example, a TextBox in a Panel inside a UIPart returns that UIPart.
        If TypeOf pControl Is UIPart Then
            Return CType(pControl, UIPart)
        Else
            If Not pControl.Parent Is Nothing Then
                Return MyUIPart(pControl.Parent)
            End If
        End If

        ' Reached when the root is reached without finding a UIPart, because the root's Parent is
        ' Nothing.
        Return Nothing

    End Function
End Module
