Imports System.Reflection
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper
Imports velvatix.UI
Imports SWF = System.Windows.Forms

Namespace UI.Base
    ''' <summary>
    ''' The stages a screen marks (PartStages), as the screens' own handlers read them: fields that
    ''' bring their tab page forward when entered while the record is entered or amended, and the
    ''' query schema screen's pickers (QDADD), which list while the schema is amended.
    ''' </summary>
    Public Class PartStageTests
        Inherits PartScreens

        Public Sub New()
            MyBase.New("UPS")
        End Sub

        ''' <summary>
        ''' Another page of the field's tabs brought forward, then the field entered as the form
        ''' enters it when it takes the focus: whether the field's own page came forward.
        ''' </summary>
        Private Shared Function BringsItsPageForward(part As UIPart, field As String) As Boolean
            Dim control = DialogAnswer.Find(Of Control)(part, field)
            Dim page = control.Parent
            While Not TypeOf page Is TabPage
                page = page.Parent
            End While
            Dim tabs = DirectCast(page.Parent, TabControl)
            tabs.SelectedItem = tabs.TabPages.Cast(Of TabPage)().First(Function(p) p IsNot page)
            GetType(SWF.Control).GetMethod("OnEnter", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
            Return tabs.SelectedItem Is page
        End Function

        ''' <summary>The fields of the screen that bring their page forward.</summary>
        Private Shared Function Forward(part As UIPart, fields As IEnumerable(Of String)) As String()
            Return fields.Where(Function(f) BringsItsPageForward(part, f)).ToArray()
        End Function

        <Fact>
        Public Sub A_field_entered_brings_its_page_forward_while_the_record_is_entered_or_amended()
            If Not Global.velvatix.BO.HR.ELC.Exists("UPSK1") Then
                Dim kept = Global.velvatix.BO.HR.ELC.NewELC("UPSK1")
                kept.EmplCode = "UPSE0"
                kept.Save()
            End If
            Dim contract = Open("ELC", New velvatixCmdArgs("ELC", "UPSK1"))
            Dim fields = {"ElcValue01KryptonTextBox", "IssuedDateKryptonTextBox"}
            ' Shown as it opens (the stage it loads in), the screen leaves its pages alone.
            Assert.Empty(Forward(contract, fields))
            Command(contract, "Amend")
            Assert.Equal(fields, Forward(contract, fields))

            ' Each screen: its code, its key box and a key not kept, then the fields.
            For Each screen In {({"EMP", "EmplCodeKryptonTextBox", "UPSE1", "EmpDesc0KryptonTextBox", "SuspendKryptonTextBox"}),
                                ({"EQU", "EquNoKryptonTextBox", "UPSQ1", "BomIdKryptonTextBox", "Eq0KryptonTextBox", "EquNoKryptonTextBox"}),
                                ({"CTR", "ContractIdKryptonTextBox", "UPSC1", "ClientIdKryptonTextBox", "NotesKryptonTextBox"}),
                                ({"PD", "TransTypeTextBox", "UPSP", "HAnalM0CheckBox", "OrdRetTextBox"}),
                                ({"SD", "TransTypeTextBox", "UPSS", "Cal01TextBox", "HAnalM0CheckBox", "HAnalM9CheckBox", "ManualNosTextBox"}),
                                ({"IR", "ItemCodeTextBox", "UPS-I", "AnalI0TextBox", "SalesAccTextBox", "StdCostTextBox", "TreeView1", "UnitSaleTextBox"}),
                                ({"CDD", "CddCodeKryptonTextBox", "UPSD1", "TagsKryptonTextBox", "AgentKryptonTextBox"})}
                Dim part = Open(screen(0))
                fields = screen.Skip(3).ToArray()
                Assert.Empty(Forward(part, fields))
                Command(part, "Create")
                Type(part, screen(1), screen(2))
                Commit(part)
                Assert.Equal(fields, Forward(part, fields))
            Next
        End Sub

        <Fact>
        Public Sub The_query_schemas_pickers_list_while_the_schema_is_amended()
            If Not QDA.KeyDuplicated("UPSQDA") Then
                Dim schema = QDA.NewQDA("UPSQDA")
                schema.Descriptn = "Items"
                schema.Save()
            End If
            ' The named connections' key that the setup makes (the screen lists them).
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\SPC-Technology\Lanletec\Cons").Close()
            Dim part = Open("QDADD")
            Command(part, "Examine")
            Type(part, "SchemaIdKryptonTextBox", "UPSQDA")
            Commit(part)
            Command(part, "Amend")

            Dim listed As New Dictionary(Of String, List(Of String))
            For Each picker In {"btsNewTable", "btnSelectView", "btnSelectUserTable"}
                DialogAnswer.Next(Of ValueSelector)(
                    Sub(d)
                        listed(d.Name) = DialogAnswer.Find(Of ListView)(d, "ListView1").Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToList()
                        DialogAnswer.Find(Of Button)(d, "btnCancel").PerformClick()
                    End Sub)
                Click(part, picker)
            Next
            Assert.Equal({"btsNewTable", "btnSelectView", "btnSelectUserTable"}, listed.Keys)
            Assert.Contains(listed("btsNewTable"), Function(t) t.Equals("velvatix_PB_IR", StringComparison.OrdinalIgnoreCase))
        End Sub
    End Class
End Namespace
