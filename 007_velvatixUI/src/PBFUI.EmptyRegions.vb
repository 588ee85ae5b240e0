''' <summary>
''' Its controls and UIGenPart base type are declared in PBFUI.Designer.vb.
''' </summary>
Partial Public Class PBFUI

#Region "Generated Code"
#Region "Template"

#Region " Property Procedures "

#End Region

#End Region 'Template


#End Region

End Class
