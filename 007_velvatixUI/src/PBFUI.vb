Imports velvatix.Parts
Imports velvatix.Helper
Imports velvatix.Web.Parts
Imports velvatix.Web.Forms
Imports velvatix.Web.UI
Imports Gizmox.WebGUI.Forms

Imports velvatix.BO

''' <summary>
''' Partial class; its controls and PBF field bindings are set up in InitializeComponent.
''' </summary>
Partial Public Class PBFUI

End Class
