Imports System
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms

Namespace PS
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FLDAUI
        Inherits velvatix.UI.UISheetDGV

        'UserControl1 内でコンポーネント コンテナーが破棄されるようにします。
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Web Forms デザイナに必要です。
        Private components As System.ComponentModel.Container

        'メモ: 以下のプロシージャは Web Forms デザイナに必要です。
        'Web Forms デザイナを使用して変更できます。  
        'コード エディタを使って変更しないでください。
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            components = New System.ComponentModel.Container()
        End Sub

    End Class

End Namespace
