' Groups ImageList components into an indexed array and gives each one a designer-visible Index
' property through IExtenderProvider. The index accessors and the item indexer forward to
' BaseControlArray, which holds the stored indexes, while this class fixes the element type to
' ImageList.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms


''' <summary>
''' The designer finds GetIndex, SetIndex, ResetIndex and ShouldSerializeIndex by the "Index" name
''' given here, so renaming them breaks the extender property.
''' </summary>
<ProvideProperty("Index", GetType(ImageList))> _
  Public Class ImageListArray
    Inherits BaseControlArray
    Implements IExtenderProvider

    Public Sub New()
    End Sub

    Public Sub New(ByVal Container As IContainer)
        MyBase.New(Container)
    End Sub

    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function CanExtend(ByVal target As Object) As Boolean Implements System.ComponentModel.IExtenderProvider.CanExtend
        ' TypeOf is tested first, so AndAlso never passes a non-ImageList to BaseCanExtend.
        Return TypeOf target Is ImageList AndAlso Me.BaseCanExtend(target)
    End Function

    Protected Overrides Function GetControlInstanceType() As System.Type
        Return GetType(ImageList)
    End Function

    Public Function GetIndex(ByVal o As ImageList) As Integer
        Return Me.BaseGetIndex(o)
    End Function

    Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
        Dim ctl As ImageList = DirectCast(o, ImageList)
    End Sub

    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ResetIndex(ByVal o As ImageList)
        Me.BaseResetIndex(o)
    End Sub

    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub SetIndex(ByVal o As ImageList, ByVal Index As Integer)
        ' The designer's index is stored too, so ShouldSerializeIndex writes it into the form.
        Me.BaseSetIndex(o, Index, False)
    End Sub

    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function ShouldSerializeIndex(ByVal o As ImageList) As Boolean
        Return Me.BaseShouldSerializeIndex(o)
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Integer) As ImageList
        Get
            ' DirectCast throws InvalidCastException if the stored item is not an ImageList.
            Return DirectCast(MyBase.BaseGetItem(Index), ImageList)
        End Get
    End Property

End Class
