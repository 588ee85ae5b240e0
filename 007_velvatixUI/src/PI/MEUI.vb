Namespace PI
Partial Public Class MEUI
    Inherits velvatix.UI.cmdUIPart

    Private components As System.ComponentModel.IContainer

    ''' <summary>The movement being entered: MEMD hands it on with the "MED" command.</summary>
    Private _m As BO.PI.M

    ''' <summary>The layout code under which the line preview keeps its columns.</summary>
    Private Const STR_ME_PREVIEW As String = "STR_ME_PREVIEW"

    ''' <summary>The short commands typed in the action box, and the bar commands they stand for.</summary>
    Private Shared shortCmdMap As XElement = _
             <maps partID="MEUI">
                 <map shortCmd="C" barCmd="Create"/>
                 <map shortCmd="A" barCmd="Amend"/>
                 <map shortCmd="D" barCmd="Delete"/>
                 <map shortCmd="O" barCmd="Copy"/>
                 <map shortCmd="V" barCmd="View"/>
                 <map shortCmd="F" barCmd="First"/>
                 <map shortCmd="N" barCmd="Next"/>
                 <map shortCmd="B" barCmd="Previous"/>
                 <map shortCmd="L" barCmd="Last"/>
                 <map shortCmd="H" barCmd="Hold"/>
                 <map shortCmd="P" barCmd="Post"/>
                 <map shortCmd="I" barCmd="Print"/>
                 <map shortCmd="X" barCmd="Exit"/>
             </maps>

    ''' <summary>
    ''' Opens on the movement the arguments carry (MEMD's "MED" command); without one, on a new
    ''' movement that has no type yet.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _args = args
        If args IsNot Nothing Then _m = TryCast(args.BO, BO.PI.M)
        If _m Is Nothing Then _m = BO.PI.M.NewM()
    End Sub

End Class
End Namespace
