Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    Friend WithEvents _TB_DspH As System.Windows.Forms.TextBox
    Friend WithEvents _TB_DspW As System.Windows.Forms.TextBox
    Friend WithEvents _TB_DspX As System.Windows.Forms.TextBox
    Friend WithEvents _TB_DspY As System.Windows.Forms.TextBox
    Friend WithEvents _TB_File As System.Windows.Forms.TextBox
    Friend WithEvents _TB_LinW As System.Windows.Forms.TextBox
    Friend WithEvents _TB_MaxH As System.Windows.Forms.TextBox
    Friend WithEvents _TB_MaxW As System.Windows.Forms.TextBox
    Friend WithEvents _TB_MinH As System.Windows.Forms.TextBox
    Friend WithEvents _TB_MinW As System.Windows.Forms.TextBox
    Friend WithEvents _TB_SelH As System.Windows.Forms.TextBox
    Friend WithEvents _TB_SelW As System.Windows.Forms.TextBox
    Friend WithEvents _TB_SelX As System.Windows.Forms.TextBox
    Friend WithEvents _TB_SelY As System.Windows.Forms.TextBox
    Friend WithEvents _TT As System.Windows.Forms.ToolTip
    Friend WithEvents _RB_RotNon As System.Windows.Forms.RadioButton
#End Region
End Class
