' Hides the employee form's optional description, note, date and period fields when the current
' user's vocabulary does not name them. HideNonUsedLabels repeats one pattern per field. The
' label's name, stripped of its control suffix, is looked up in SatResourceProxy.UserVocabulary
' both bare and with an EMP. prefix. The result sets the visibility of the label and its text box,
' and also of the link on date and period fields. Debug mode skips the whole pass.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO
Imports velvatix.BO.HR
Imports velvatix.PBO.HR


Namespace HR
Partial Public Class EMPUI
  Inherits UIGenPart
#Region " Declaration "

#End Region


#Region "Controls' Validation "

#End Region

#Region "Link label"

#End Region

#Region "CDD & Joiner"


    ''' <summary>
    ''' Each field's Visible is assigned true or false, not only cleared, so running this again
    ''' after the vocabulary changes can bring back a field that an earlier run hid.
    ''' </summary>
    Private Sub HideNonUsedLabels()
        ' Returning here leaves every field at its designer visibility, so debug sessions see all
        ' twenty-five optional fields whatever the vocabulary holds.
        If velvatixContext.DebugMode Then Return

        ' Only the keys of this dictionary are read; its values play no part, and a key need only
        ' be present.
        Dim _cu As Dictionary(Of String, String) = SatResourceProxy.UserVocabulary
        dim _in As Object
        ' Each block overwrites _use before reading it, so one field's result never carries into
        ' the next.
        Dim _use As Boolean = False

        ' The stripped label name is the lookup key. For a stripped name N, a vocabulary holding
        ' either N or EMP.N shows the pair, and one holding neither hides both the label and the
        ' text box.
        _in = EmpDesc0Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        ' The text box follows its label, so a field is never shown without its caption, nor a
        ' caption without its field.
        EmpDesc0KryptonTextBox.Visible = _use
        EmpDesc0Label.Visible = _use


        _in = EmpDesc1Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDesc1KryptonTextBox.Visible = _use
        EmpDesc1Label.Visible = _use


        _in = EmpDesc2Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDesc2KryptonTextBox.Visible = _use
        EmpDesc2Label.Visible = _use


        _in = EmpDesc3Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDesc3KryptonTextBox.Visible = _use
        EmpDesc3Label.Visible = _use


        _in = EmpDesc4Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDesc4KryptonTextBox.Visible = _use
        EmpDesc4Label.Visible = _use


        _in = EmpDesc5Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDesc5KryptonTextBox.Visible = _use
        EmpDesc5Label.Visible = _use


        _in = EmpDesc6Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDesc6KryptonTextBox.Visible = _use
        EmpDesc6Label.Visible = _use


        _in = EmpDesc7Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDesc7KryptonTextBox.Visible = _use
        EmpDesc7Label.Visible = _use


        _in = EmpDesc8Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDesc8KryptonTextBox.Visible = _use
        EmpDesc8Label.Visible = _use


        _in = EmpDesc9Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDesc9KryptonTextBox.Visible = _use
        EmpDesc9Label.Visible = _use


        ' Note fields are numbered from 1, unlike the description fields that start at 0, so the
        ' labels checked here run from EmpNote1Label to EmpNote5Label.
        _in = EmpNote1Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpNote1KryptonTextBox.Visible = _use
        EmpNote1Label.Visible = _use


        _in = EmpNote2Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpNote2KryptonTextBox.Visible = _use
        EmpNote2Label.Visible = _use


        _in = EmpNote3Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpNote3KryptonTextBox.Visible = _use
        EmpNote3Label.Visible = _use


        _in = EmpNote4Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpNote4KryptonTextBox.Visible = _use
        EmpNote4Label.Visible = _use


        _in = EmpNote5Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpNote5KryptonTextBox.Visible = _use
        EmpNote5Label.Visible = _use

        ' Date and period fields carry a third control, a link, which is hidden with them so no
        ' link is left beside a hidden field.
        _in = EmpDate0Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDate0KryptonTextBox.Visible = _use
        EmpDate0Label.Visible = _use
        EMPLink0.Visible = _use

        ' Each period field is decided by its own label's key, independently of the date field
        ' above it, so a date can show while its period is hidden.
        _in = EmpPeriod0Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpPeriod0KryptonTextBox.Visible = _use
        EmpPeriod0Label.Visible = _use
        PeriodLink0.Visible = _use

        _in = EmpDate1Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDate1KryptonTextBox.Visible = _use
        EmpDate1Label.Visible = _use
        EMPLink1.Visible = _use

        _in = EmpPeriod1Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpPeriod1KryptonTextBox.Visible = _use
        EmpPeriod1Label.Visible = _use
        PeriodLink1.Visible = _use

        _in = EmpDate2Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDate2KryptonTextBox.Visible = _use
        EmpDate2Label.Visible = _use
        EMPLink2.Visible = _use

        _in = EmpPeriod2Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpPeriod2KryptonTextBox.Visible = _use
        EmpPeriod2Label.Visible = _use
        PeriodLink2.Visible = _use

        _in = EmpDate3Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDate3KryptonTextBox.Visible = _use
        EmpDate3Label.Visible = _use
        EMPLink3.Visible = _use

        _in = EmpPeriod3Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpPeriod3KryptonTextBox.Visible = _use
        EmpPeriod3Label.Visible = _use
        PeriodLink3.Visible = _use

        _in = EmpDate4Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpDate4KryptonTextBox.Visible = _use
        EmpDate4Label.Visible = _use
        EMPLink4.Visible = _use

        _in = EmpPeriod4Label.Name.RemoveSuffixOfControl()
        _use = _cu.ContainsKey(_in) OrElse _cu.ContainsKey("EMP." & _in)
        EmpPeriod4KryptonTextBox.Visible = _use
        EmpPeriod4Label.Visible = _use
        ' This period group is the last field handled. Any optional field added to the form needs
        ' its own block here, or it keeps whatever visibility it was designed with for every user.
        PeriodLink4.Visible = _use

    End Sub

#End Region
End Class
End Namespace
