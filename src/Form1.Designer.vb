Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " New / Dispose "

    ''' <summary> Builds the controls, then the mouse hook that Me_Load sets up </summary>
    Public Sub New()
        InitializeComponent()
        _KMH = New OzKMHook.MyKeyMouseHook
    End Sub

    ''' <summary> Disposes the components </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

#End Region

    Friend WithEvents _B_Clip As System.Windows.Forms.Button
    Friend WithEvents _B_File As System.Windows.Forms.Button
    Friend WithEvents _B_Img As System.Windows.Forms.Button
    Friend WithEvents _B_SetRect As System.Windows.Forms.Button
    Friend WithEvents _CbBx_SelMode As System.Windows.Forms.ComboBox
    Friend WithEvents _ChkB_Loop As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_OutDrag As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_TT As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_Whl As System.Windows.Forms.CheckBox
    Friend WithEvents _ChkB_Zip As System.Windows.Forms.CheckBox
    Friend WithEvents _ColDlg As System.Windows.Forms.ColorDialog
    Friend WithEvents _GB_Fit As System.Windows.Forms.GroupBox
    Friend WithEvents _GB_H As System.Windows.Forms.GroupBox
    Friend WithEvents _GB_V As System.Windows.Forms.GroupBox
    Friend WithEvents _GB_Rot As System.Windows.Forms.GroupBox
    Friend WithEvents _L01 As System.Windows.Forms.Label
    Friend WithEvents _L02 As System.Windows.Forms.Label
    Friend WithEvents _L03 As System.Windows.Forms.Label
    Friend WithEvents _L04 As System.Windows.Forms.Label
    Friend WithEvents _L05 As System.Windows.Forms.Label
    Friend WithEvents _L06 As System.Windows.Forms.Label
    Friend WithEvents _L08 As System.Windows.Forms.Label
    Friend WithEvents _L09 As System.Windows.Forms.Label
    Friend WithEvents _L10 As System.Windows.Forms.Label
    Friend WithEvents _L11 As System.Windows.Forms.Label
    Friend WithEvents _L12 As System.Windows.Forms.Label
    Friend WithEvents _L13 As System.Windows.Forms.Label
    Friend WithEvents _L14 As System.Windows.Forms.Label
    Friend WithEvents _L15 As System.Windows.Forms.Label
    Friend WithEvents _L16 As System.Windows.Forms.Label
    Friend WithEvents _L17 As System.Windows.Forms.Label
    Friend WithEvents _L18 As System.Windows.Forms.Label
    Friend WithEvents _L19 As System.Windows.Forms.Label
    Friend WithEvents _L20 As System.Windows.Forms.Label
    Friend WithEvents _L21 As System.Windows.Forms.Label
    Friend WithEvents _L22 As System.Windows.Forms.Label
    Friend WithEvents _L23 As System.Windows.Forms.Label
    Friend WithEvents _L24 As System.Windows.Forms.Label
    Friend WithEvents _L25 As System.Windows.Forms.Label
    Friend WithEvents _L26 As System.Windows.Forms.Label
    Friend WithEvents _L_Asp As System.Windows.Forms.Label
    Friend WithEvents _L_File As System.Windows.Forms.Label
    Friend WithEvents _L_ImgSiz As System.Windows.Forms.Label
    Friend WithEvents _L_PB As System.Windows.Forms.Label
    Friend WithEvents _L_PBDsp As System.Windows.Forms.Label
    Friend WithEvents _L_Scl As System.Windows.Forms.Label
    Friend WithEvents _L_SelRect As System.Windows.Forms.Label
    Friend WithEvents _L_SelRectDsp As System.Windows.Forms.Label
    Friend WithEvents _L_SelSize As System.Windows.Forms.Label
    Friend WithEvents _L_Spc_B As System.Windows.Forms.Label
    Friend WithEvents _L_Spc_L As System.Windows.Forms.Label
    Friend WithEvents _L_Spc_R As System.Windows.Forms.Label
    Friend WithEvents _L_Spc_T As System.Windows.Forms.Label
    Friend WithEvents _P As System.Windows.Forms.Panel
    Friend WithEvents _PB As OzPB
    Friend WithEvents _PB_Sel As OzPB
    Friend WithEvents _RB_B As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_CH As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_CW As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_L As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_R As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_RotH As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_RotL As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_RotR As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_RotV As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_T As System.Windows.Forms.RadioButton
    Friend WithEvents _SC As System.Windows.Forms.SplitContainer
    Friend WithEvents _Sts As System.Windows.Forms.StatusStrip
    Friend WithEvents _StsMsg1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _StsMsg2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _StsMsg3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _TB_Alpha As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Asp As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Cmnt As System.Windows.Forms.TextBox

End Class
