Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.PS

''' <summary>
''' Applies the field rights of the user's role (FieldAuthorizatorInfo) to what a screen shows: a
''' field the role may not read is hidden, a field it may not write is locked. The fields are
''' those of the business object class behind the grid or binding source.
''' </summary>
Public Module UIFieldAuthorizator

    ''' <summary>The grid's columns, by the field each one shows.</summary>
    Public Sub Apply(grid As DataGridView)
        If grid Is Nothing Then Return
        Dim itemType As Type = System.Windows.Forms.ListBindingHelper.GetListItemType(grid.DataSource, grid.DataMember)
        If itemType Is Nothing OrElse itemType Is GetType(Object) Then Return
        For Each col As DataGridViewColumn In grid.Columns
            If String.IsNullOrEmpty(col.DataPropertyName) Then Continue For
            If Not FieldAuthorizatorInfo.CanRead(itemType, col.DataPropertyName) Then col.Visible = False
            If Not FieldAuthorizatorInfo.CanWrite(itemType, col.DataPropertyName) Then col.ReadOnly = True
        Next
    End Sub

    ''' <summary>The controls bound to the binding source, by the field each one shows.</summary>
    Public Sub Apply(source As BindingSource)
        If source Is Nothing Then Return
        Dim itemType As Type = System.Windows.Forms.ListBindingHelper.GetListItemType(source)
        For Each b As System.Windows.Forms.Binding In source.CurrencyManager.Bindings
            ApplyTo(TryCast(b.Control, Control), b.BindingMemberInfo.BindingField, itemType)
        Next
    End Sub

    ''' <summary>
    ''' Every control of a screen bound to a field of the given class, and every grid on it.
    ''' </summary>
    Public Sub Apply(screen As Control, boType As Type)
        For Each ctrl As Control In screen.Controls
            For Each b As Binding In ctrl.DataBindings
                ApplyTo(ctrl, b.BindingMemberInfo.BindingField, boType)
            Next
            If TypeOf ctrl Is DataGridView Then
                Apply(DirectCast(ctrl, DataGridView))
            Else
                Apply(ctrl, boType)
            End If
        Next
    End Sub

    Private Sub ApplyTo(ctrl As Control, field As String, boType As Type)
        If ctrl Is Nothing OrElse boType Is Nothing OrElse String.IsNullOrEmpty(field) Then Return
        If Not FieldAuthorizatorInfo.CanRead(boType, field) Then ctrl.Visible = False
        If Not FieldAuthorizatorInfo.CanWrite(boType, field) Then ctrl.Enabled = False
    End Sub

End Module
