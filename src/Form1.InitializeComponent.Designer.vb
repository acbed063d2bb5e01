Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'メモ： 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me._B_CCol = New System.Windows.Forms.Button()
        Me._B_Clip = New System.Windows.Forms.Button()
        Me._B_File = New System.Windows.Forms.Button()
        Me._B_Hcol = New System.Windows.Forms.Button()
        Me._B_Img = New System.Windows.Forms.Button()
        Me._B_Lcol = New System.Windows.Forms.Button()
        Me._B_SetRect = New System.Windows.Forms.Button()
        Me._CbBx_SelMode = New System.Windows.Forms.ComboBox()
        Me._ChkB_AlwMov = New System.Windows.Forms.CheckBox()
        Me._ChkB_Clip = New System.Windows.Forms.CheckBox()
        Me._ChkB_Clr = New System.Windows.Forms.CheckBox()
        Me._ChkB_Comnt = New System.Windows.Forms.CheckBox()
        Me._ChkB_Dot = New System.Windows.Forms.CheckBox()
        Me._ChkB_InFit = New System.Windows.Forms.CheckBox()
        Me._ChkB_Loop = New System.Windows.Forms.CheckBox()
        Me._ChkB_Mnu = New System.Windows.Forms.CheckBox()
        Me._ChkB_OutDrag = New System.Windows.Forms.CheckBox()
        Me._ChkB_Outer = New System.Windows.Forms.CheckBox()
        Me._ChkB_OutFit = New System.Windows.Forms.CheckBox()
        Me._ChkB_Paste = New System.Windows.Forms.CheckBox()
        Me._ChkB_Reset = New System.Windows.Forms.CheckBox()
        Me._ChkB_Sel = New System.Windows.Forms.CheckBox()
        Me._ChkB_TT = New System.Windows.Forms.CheckBox()
        Me._ChkB_Whl = New System.Windows.Forms.CheckBox()
        Me._ChkB_Zip = New System.Windows.Forms.CheckBox()
        Me._ColDlg = New System.Windows.Forms.ColorDialog()
        Me._GB_Fit = New System.Windows.Forms.GroupBox()
        Me._GB_H = New System.Windows.Forms.GroupBox()
        Me._RB_R = New System.Windows.Forms.RadioButton()
        Me._RB_CW = New System.Windows.Forms.RadioButton()
        Me._RB_L = New System.Windows.Forms.RadioButton()
        Me._GB_Rot = New System.Windows.Forms.GroupBox()
        Me._RB_RotNon = New System.Windows.Forms.RadioButton()
        Me._RB_RotH = New System.Windows.Forms.RadioButton()
        Me._RB_RotR = New System.Windows.Forms.RadioButton()
        Me._RB_RotV = New System.Windows.Forms.RadioButton()
        Me._RB_RotL = New System.Windows.Forms.RadioButton()
        Me._GB_V = New System.Windows.Forms.GroupBox()
        Me._RB_B = New System.Windows.Forms.RadioButton()
        Me._RB_CH = New System.Windows.Forms.RadioButton()
        Me._RB_T = New System.Windows.Forms.RadioButton()
        Me._L01 = New System.Windows.Forms.Label()
        Me._L02 = New System.Windows.Forms.Label()
        Me._L03 = New System.Windows.Forms.Label()
        Me._L04 = New System.Windows.Forms.Label()
        Me._L05 = New System.Windows.Forms.Label()
        Me._L06 = New System.Windows.Forms.Label()
        Me._L08 = New System.Windows.Forms.Label()
        Me._L09 = New System.Windows.Forms.Label()
        Me._L10 = New System.Windows.Forms.Label()
        Me._L11 = New System.Windows.Forms.Label()
        Me._L12 = New System.Windows.Forms.Label()
        Me._L13 = New System.Windows.Forms.Label()
        Me._L14 = New System.Windows.Forms.Label()
        Me._L15 = New System.Windows.Forms.Label()
        Me._L16 = New System.Windows.Forms.Label()
        Me._L17 = New System.Windows.Forms.Label()
        Me._L18 = New System.Windows.Forms.Label()
        Me._L19 = New System.Windows.Forms.Label()
        Me._L20 = New System.Windows.Forms.Label()
        Me._L21 = New System.Windows.Forms.Label()
        Me._L22 = New System.Windows.Forms.Label()
        Me._L23 = New System.Windows.Forms.Label()
        Me._L24 = New System.Windows.Forms.Label()
        Me._L25 = New System.Windows.Forms.Label()
        Me._L26 = New System.Windows.Forms.Label()
        Me._L_Asp = New System.Windows.Forms.Label()
        Me._L_File = New System.Windows.Forms.Label()
        Me._L_ImgSiz = New System.Windows.Forms.Label()
        Me._L_PB = New System.Windows.Forms.Label()
        Me._L_PBDsp = New System.Windows.Forms.Label()
        Me._L_Scl = New System.Windows.Forms.Label()
        Me._L_SelRect = New System.Windows.Forms.Label()
        Me._L_SelRectDsp = New System.Windows.Forms.Label()
        Me._L_SelSize = New System.Windows.Forms.Label()
        Me._L_Spc_B = New System.Windows.Forms.Label()
        Me._L_Spc_L = New System.Windows.Forms.Label()
        Me._L_Spc_R = New System.Windows.Forms.Label()
        Me._L_Spc_T = New System.Windows.Forms.Label()
        Me._P = New System.Windows.Forms.Panel()
        Me._PB = New OzPB()
        Me._PB_Sel = New OzPB()
        Me._SC = New System.Windows.Forms.SplitContainer()
        Me._TB_Alpha = New System.Windows.Forms.TextBox()
        Me._TB_Asp = New System.Windows.Forms.TextBox()
        Me._TB_Cmnt = New System.Windows.Forms.TextBox()
        Me._TB_DspH = New System.Windows.Forms.TextBox()
        Me._TB_DspW = New System.Windows.Forms.TextBox()
        Me._TB_DspX = New System.Windows.Forms.TextBox()
        Me._TB_DspY = New System.Windows.Forms.TextBox()
        Me._TB_File = New System.Windows.Forms.TextBox()
        Me._TB_LinW = New System.Windows.Forms.TextBox()
        Me._TB_MaxH = New System.Windows.Forms.TextBox()
        Me._TB_MaxW = New System.Windows.Forms.TextBox()
        Me._TB_MinH = New System.Windows.Forms.TextBox()
        Me._TB_MinW = New System.Windows.Forms.TextBox()
        Me._TB_SelH = New System.Windows.Forms.TextBox()
        Me._TB_SelW = New System.Windows.Forms.TextBox()
        Me._TB_SelX = New System.Windows.Forms.TextBox()
        Me._TB_SelY = New System.Windows.Forms.TextBox()
        Me._Sts = New System.Windows.Forms.StatusStrip()
        Me._StsMsg1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StsMsg2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StsMsg3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._TT = New System.Windows.Forms.ToolTip(Me.components)
        Me._GB_Fit.SuspendLayout()
        Me._GB_H.SuspendLayout()
        Me._GB_Rot.SuspendLayout()
        Me._GB_V.SuspendLayout()
        Me._P.SuspendLayout()
        CType(Me._PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PB_Sel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SC.Panel1.SuspendLayout()
        Me._SC.Panel2.SuspendLayout()
        Me._SC.SuspendLayout()
        Me._Sts.SuspendLayout()
        Me.SuspendLayout()
        '
        '_B_CCol
        '
        Me._B_CCol.BackColor = System.Drawing.Color.Black
        Me._B_CCol.ForeColor = System.Drawing.Color.White
        Me._B_CCol.Location = New System.Drawing.Point(118, 160)
        Me._B_CCol.Name = "_B_CCol"
        Me._B_CCol.Size = New System.Drawing.Size(55, 22)
        Me._B_CCol.TabIndex = 62
        Me._B_CCol.Text = "ｺﾒﾝﾄ"
        Me._TT.SetToolTip(Me._B_CCol, "コメントの文字色")
        Me._B_CCol.UseVisualStyleBackColor = False
        '
        '_B_Clip
        '
        Me._B_Clip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_Clip.Location = New System.Drawing.Point(595, 7)
        Me._B_Clip.Name = "_B_Clip"
        Me._B_Clip.Size = New System.Drawing.Size(69, 30)
        Me._B_Clip.TabIndex = 5
        Me._B_Clip.Text = "clip"
        Me._TT.SetToolTip(Me._B_Clip, "クリップボードの画像を表示するテストです")
        Me._B_Clip.UseVisualStyleBackColor = True
        '
        '_B_File
        '
        Me._B_File.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_File.Location = New System.Drawing.Point(526, 7)
        Me._B_File.Name = "_B_File"
        Me._B_File.Size = New System.Drawing.Size(69, 30)
        Me._B_File.TabIndex = 4
        Me._B_File.Text = "file"
        Me._TT.SetToolTip(Me._B_File, "ファイルを表示するテストです")
        Me._B_File.UseVisualStyleBackColor = True
        '
        '_B_Hcol
        '
        Me._B_Hcol.BackColor = System.Drawing.Color.Red
        Me._B_Hcol.Location = New System.Drawing.Point(63, 160)
        Me._B_Hcol.Name = "_B_Hcol"
        Me._B_Hcol.Size = New System.Drawing.Size(55, 22)
        Me._B_Hcol.TabIndex = 61
        Me._B_Hcol.Text = "ﾊﾝﾄﾞﾙ"
        Me._TT.SetToolTip(Me._B_Hcol, "サイズ変更ハンドルの色")
        Me._B_Hcol.UseVisualStyleBackColor = False
        '
        '_B_Img
        '
        Me._B_Img.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_Img.Location = New System.Drawing.Point(664, 7)
        Me._B_Img.Name = "_B_Img"
        Me._B_Img.Size = New System.Drawing.Size(69, 30)
        Me._B_Img.TabIndex = 6
        Me._B_Img.Text = "img"
        Me._TT.SetToolTip(Me._B_Img, "ビットマップイメージを表示するテストです")
        Me._B_Img.UseVisualStyleBackColor = True
        '
        '_B_Lcol
        '
        Me._B_Lcol.BackColor = System.Drawing.Color.Yellow
        Me._B_Lcol.Location = New System.Drawing.Point(8, 160)
        Me._B_Lcol.Name = "_B_Lcol"
        Me._B_Lcol.Size = New System.Drawing.Size(55, 22)
        Me._B_Lcol.TabIndex = 60
        Me._B_Lcol.Text = "枠"
        Me._TT.SetToolTip(Me._B_Lcol, "選択枠の色")
        Me._B_Lcol.UseVisualStyleBackColor = False
        '
        '_B_SetRect
        '
        Me._B_SetRect.BackColor = System.Drawing.SystemColors.Control
        Me._B_SetRect.ForeColor = System.Drawing.Color.Black
        Me._B_SetRect.Location = New System.Drawing.Point(605, 128)
        Me._B_SetRect.Name = "_B_SetRect"
        Me._B_SetRect.Size = New System.Drawing.Size(55, 22)
        Me._B_SetRect.TabIndex = 48
        Me._B_SetRect.Text = "ｾｯﾄ"
        Me._B_SetRect.UseVisualStyleBackColor = False
        '
        '_CbBx_SelMode
        '
        Me._CbBx_SelMode.DropDownWidth = 90
        Me._CbBx_SelMode.FormattingEnabled = True
        Me._CbBx_SelMode.Items.AddRange(New Object() {"DragMode", "PointMode"})
        Me._CbBx_SelMode.Location = New System.Drawing.Point(626, 39)
        Me._CbBx_SelMode.Name = "_CbBx_SelMode"
        Me._CbBx_SelMode.Size = New System.Drawing.Size(90, 20)
        Me._CbBx_SelMode.TabIndex = 90
        Me._CbBx_SelMode.Text = "DragMode"
        Me._TT.SetToolTip(Me._CbBx_SelMode, "選択枠モード")
        '
        '_ChkB_AlwMov
        '
        Me._ChkB_AlwMov.AutoSize = True
        Me._ChkB_AlwMov.Location = New System.Drawing.Point(182, 46)
        Me._ChkB_AlwMov.Name = "_ChkB_AlwMov"
        Me._ChkB_AlwMov.Size = New System.Drawing.Size(92, 16)
        Me._ChkB_AlwMov.TabIndex = 3
        Me._ChkB_AlwMov.Text = "矢印キー移動"
        Me._TT.SetToolTip(Me._ChkB_AlwMov, "矢印キーによる移動を許可します")
        Me._ChkB_AlwMov.UseVisualStyleBackColor = True
        '
        '_ChkB_Clip
        '
        Me._ChkB_Clip.AutoSize = True
        Me._ChkB_Clip.ForeColor = System.Drawing.Color.Maroon
        Me._ChkB_Clip.Location = New System.Drawing.Point(481, 46)
        Me._ChkB_Clip.Name = "_ChkB_Clip"
        Me._ChkB_Clip.Size = New System.Drawing.Size(51, 16)
        Me._ChkB_Clip.TabIndex = 87
        Me._ChkB_Clip.Text = "コピー"
        Me._TT.SetToolTip(Me._ChkB_Clip, "クリップボードへのコピー")
        Me._ChkB_Clip.UseVisualStyleBackColor = True
        '
        '_ChkB_Clr
        '
        Me._ChkB_Clr.AutoSize = True
        Me._ChkB_Clr.ForeColor = System.Drawing.Color.Fuchsia
        Me._ChkB_Clr.Location = New System.Drawing.Point(329, 66)
        Me._ChkB_Clr.Name = "_ChkB_Clr"
        Me._ChkB_Clr.Size = New System.Drawing.Size(48, 16)
        Me._ChkB_Clr.TabIndex = 79
        Me._ChkB_Clr.Text = "クリア"
        Me._TT.SetToolTip(Me._ChkB_Clr, "メニューの｢クリア｣を許可します")
        Me._ChkB_Clr.UseVisualStyleBackColor = True
        '
        '_ChkB_Comnt
        '
        Me._ChkB_Comnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._ChkB_Comnt.AutoSize = True
        Me._ChkB_Comnt.ForeColor = System.Drawing.Color.Green
        Me._ChkB_Comnt.Location = New System.Drawing.Point(543, 63)
        Me._ChkB_Comnt.Name = "_ChkB_Comnt"
        Me._ChkB_Comnt.Size = New System.Drawing.Size(49, 16)
        Me._ChkB_Comnt.TabIndex = 16
        Me._ChkB_Comnt.Text = "ｺﾒﾝﾄ"
        Me._TT.SetToolTip(Me._ChkB_Comnt, "コメントを画像内に表示します")
        Me._ChkB_Comnt.UseVisualStyleBackColor = True
        '
        '_ChkB_Dot
        '
        Me._ChkB_Dot.AutoSize = True
        Me._ChkB_Dot.ForeColor = System.Drawing.Color.Maroon
        Me._ChkB_Dot.Location = New System.Drawing.Point(377, 46)
        Me._ChkB_Dot.Name = "_ChkB_Dot"
        Me._ChkB_Dot.Size = New System.Drawing.Size(48, 16)
        Me._ChkB_Dot.TabIndex = 15
        Me._ChkB_Dot.Text = "点線"
        Me._TT.SetToolTip(Me._ChkB_Dot, "選択枠が点線か実線かです")
        Me._ChkB_Dot.UseVisualStyleBackColor = True
        '
        '_ChkB_InFit
        '
        Me._ChkB_InFit.AutoSize = True
        Me._ChkB_InFit.Location = New System.Drawing.Point(6, 11)
        Me._ChkB_InFit.Name = "_ChkB_InFit"
        Me._ChkB_InFit.Size = New System.Drawing.Size(78, 16)
        Me._ChkB_InFit.TabIndex = 1
        Me._ChkB_InFit.Text = "ｲﾝﾅｰﾌｨｯﾄ"
        Me._TT.SetToolTip(Me._ChkB_InFit, "内接します")
        Me._ChkB_InFit.UseVisualStyleBackColor = True
        '
        '_ChkB_Loop
        '
        Me._ChkB_Loop.AutoSize = True
        Me._ChkB_Loop.ForeColor = System.Drawing.Color.Green
        Me._ChkB_Loop.Location = New System.Drawing.Point(679, 196)
        Me._ChkB_Loop.Name = "_ChkB_Loop"
        Me._ChkB_Loop.Size = New System.Drawing.Size(53, 16)
        Me._ChkB_Loop.TabIndex = 84
        Me._ChkB_Loop.Text = "ループ"
        Me._TT.SetToolTip(Me._ChkB_Loop, "テストを100回ループします")
        Me._ChkB_Loop.UseVisualStyleBackColor = True
        Me._ChkB_Loop.Visible = False
        '
        '_ChkB_Mnu
        '
        Me._ChkB_Mnu.AutoSize = True
        Me._ChkB_Mnu.ForeColor = System.Drawing.Color.Fuchsia
        Me._ChkB_Mnu.Location = New System.Drawing.Point(222, 66)
        Me._ChkB_Mnu.Name = "_ChkB_Mnu"
        Me._ChkB_Mnu.Size = New System.Drawing.Size(51, 16)
        Me._ChkB_Mnu.TabIndex = 14
        Me._ChkB_Mnu.Text = "ﾒﾆｭｰ"
        Me._TT.SetToolTip(Me._ChkB_Mnu, "右クリックメニューを許可します")
        Me._ChkB_Mnu.UseVisualStyleBackColor = True
        '
        '_ChkB_OutDrag
        '
        Me._ChkB_OutDrag.AutoSize = True
        Me._ChkB_OutDrag.ForeColor = System.Drawing.Color.Maroon
        Me._ChkB_OutDrag.Location = New System.Drawing.Point(481, 66)
        Me._ChkB_OutDrag.Name = "_ChkB_OutDrag"
        Me._ChkB_OutDrag.Size = New System.Drawing.Size(56, 16)
        Me._ChkB_OutDrag.TabIndex = 89
        Me._ChkB_OutDrag.Text = "外部D"
        Me._TT.SetToolTip(Me._ChkB_OutDrag, "外部へのドラッグ")
        Me._ChkB_OutDrag.UseVisualStyleBackColor = True
        '
        '_ChkB_Outer
        '
        Me._ChkB_Outer.AutoSize = True
        Me._ChkB_Outer.ForeColor = System.Drawing.Color.Maroon
        Me._ChkB_Outer.Location = New System.Drawing.Point(425, 46)
        Me._ChkB_Outer.Name = "_ChkB_Outer"
        Me._ChkB_Outer.Size = New System.Drawing.Size(56, 16)
        Me._ChkB_Outer.TabIndex = 85
        Me._ChkB_Outer.Text = "外部D"
        Me._TT.SetToolTip(Me._ChkB_Outer, "外部へのドラッグドロップの許可")
        Me._ChkB_Outer.UseVisualStyleBackColor = True
        '
        '_ChkB_OutFit
        '
        Me._ChkB_OutFit.AutoSize = True
        Me._ChkB_OutFit.Checked = True
        Me._ChkB_OutFit.CheckState = System.Windows.Forms.CheckState.Checked
        Me._ChkB_OutFit.Location = New System.Drawing.Point(88, 11)
        Me._ChkB_OutFit.Name = "_ChkB_OutFit"
        Me._ChkB_OutFit.Size = New System.Drawing.Size(77, 16)
        Me._ChkB_OutFit.TabIndex = 2
        Me._ChkB_OutFit.Text = "ｱｳﾀｰﾌｨｯﾄ"
        Me._TT.SetToolTip(Me._ChkB_OutFit, "外接します")
        Me._ChkB_OutFit.UseVisualStyleBackColor = True
        '
        '_ChkB_Paste
        '
        Me._ChkB_Paste.AutoSize = True
        Me._ChkB_Paste.ForeColor = System.Drawing.Color.Fuchsia
        Me._ChkB_Paste.Location = New System.Drawing.Point(377, 66)
        Me._ChkB_Paste.Name = "_ChkB_Paste"
        Me._ChkB_Paste.Size = New System.Drawing.Size(58, 16)
        Me._ChkB_Paste.TabIndex = 88
        Me._ChkB_Paste.Text = "貼付け"
        Me._TT.SetToolTip(Me._ChkB_Paste, "メニューの｢貼付け｣を許可します")
        Me._ChkB_Paste.UseVisualStyleBackColor = True
        '
        '_ChkB_Reset
        '
        Me._ChkB_Reset.AutoSize = True
        Me._ChkB_Reset.ForeColor = System.Drawing.Color.Fuchsia
        Me._ChkB_Reset.Location = New System.Drawing.Point(273, 66)
        Me._ChkB_Reset.Name = "_ChkB_Reset"
        Me._ChkB_Reset.Size = New System.Drawing.Size(56, 16)
        Me._ChkB_Reset.TabIndex = 80
        Me._ChkB_Reset.Text = "リセット"
        Me._TT.SetToolTip(Me._ChkB_Reset, "メニューの｢リセット｣を許可します")
        Me._ChkB_Reset.UseVisualStyleBackColor = True
        '
        '_ChkB_Sel
        '
        Me._ChkB_Sel.AutoSize = True
        Me._ChkB_Sel.ForeColor = System.Drawing.Color.Maroon
        Me._ChkB_Sel.Location = New System.Drawing.Point(329, 46)
        Me._ChkB_Sel.Name = "_ChkB_Sel"
        Me._ChkB_Sel.Size = New System.Drawing.Size(48, 16)
        Me._ChkB_Sel.TabIndex = 12
        Me._ChkB_Sel.Text = "選択"
        Me._TT.SetToolTip(Me._ChkB_Sel, "マウスによる選択を許可します")
        Me._ChkB_Sel.UseVisualStyleBackColor = True
        '
        '_ChkB_TT
        '
        Me._ChkB_TT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._ChkB_TT.AutoSize = True
        Me._ChkB_TT.Enabled = False
        Me._ChkB_TT.ForeColor = System.Drawing.Color.Green
        Me._ChkB_TT.Location = New System.Drawing.Point(543, 44)
        Me._ChkB_TT.Name = "_ChkB_TT"
        Me._ChkB_TT.Size = New System.Drawing.Size(78, 16)
        Me._ChkB_TT.TabIndex = 83
        Me._ChkB_TT.Text = "ツールチップ"
        Me._TT.SetToolTip(Me._ChkB_TT, "コメントをツールチップに表示します")
        Me._ChkB_TT.UseVisualStyleBackColor = True
        '
        '_ChkB_Whl
        '
        Me._ChkB_Whl.AutoSize = True
        Me._ChkB_Whl.Location = New System.Drawing.Point(274, 46)
        Me._ChkB_Whl.Name = "_ChkB_Whl"
        Me._ChkB_Whl.Size = New System.Drawing.Size(55, 16)
        Me._ChkB_Whl.TabIndex = 13
        Me._ChkB_Whl.Text = "ﾎｲｰﾙ"
        Me._TT.SetToolTip(Me._ChkB_Whl, "ホイールによる倍率変更を許可します")
        Me._ChkB_Whl.UseVisualStyleBackColor = True
        '
        '_ChkB_Zip
        '
        Me._ChkB_Zip.AutoSize = True
        Me._ChkB_Zip.ForeColor = System.Drawing.Color.Black
        Me._ChkB_Zip.Location = New System.Drawing.Point(182, 66)
        Me._ChkB_Zip.Name = "_ChkB_Zip"
        Me._ChkB_Zip.Size = New System.Drawing.Size(40, 16)
        Me._ChkB_Zip.TabIndex = 86
        Me._ChkB_Zip.Text = "Zip"
        Me._ChkB_Zip.UseVisualStyleBackColor = True
        '
        '_GB_Fit
        '
        Me._GB_Fit.Controls.Add(Me._ChkB_InFit)
        Me._GB_Fit.Controls.Add(Me._ChkB_OutFit)
        Me._GB_Fit.Location = New System.Drawing.Point(4, 42)
        Me._GB_Fit.Name = "_GB_Fit"
        Me._GB_Fit.Size = New System.Drawing.Size(173, 32)
        Me._GB_Fit.TabIndex = 10
        Me._GB_Fit.TabStop = False
        '
        '_GB_H
        '
        Me._GB_H.Controls.Add(Me._RB_R)
        Me._GB_H.Controls.Add(Me._RB_CW)
        Me._GB_H.Controls.Add(Me._RB_L)
        Me._GB_H.Location = New System.Drawing.Point(140, 4)
        Me._GB_H.Name = "_GB_H"
        Me._GB_H.Size = New System.Drawing.Size(128, 38)
        Me._GB_H.TabIndex = 2
        Me._GB_H.TabStop = False
        Me._GB_H.Text = "横位置"
        '
        '_RB_R
        '
        Me._RB_R.AutoSize = True
        Me._RB_R.Location = New System.Drawing.Point(88, 15)
        Me._RB_R.Name = "_RB_R"
        Me._RB_R.Size = New System.Drawing.Size(35, 16)
        Me._RB_R.TabIndex = 3
        Me._RB_R.Text = "右"
        Me._RB_R.UseVisualStyleBackColor = True
        '
        '_RB_CW
        '
        Me._RB_CW.AutoSize = True
        Me._RB_CW.Checked = True
        Me._RB_CW.Location = New System.Drawing.Point(41, 15)
        Me._RB_CW.Name = "_RB_CW"
        Me._RB_CW.Size = New System.Drawing.Size(47, 16)
        Me._RB_CW.TabIndex = 2
        Me._RB_CW.TabStop = True
        Me._RB_CW.Text = "中央"
        Me._RB_CW.UseVisualStyleBackColor = True
        '
        '_RB_L
        '
        Me._RB_L.AutoSize = True
        Me._RB_L.Location = New System.Drawing.Point(6, 15)
        Me._RB_L.Name = "_RB_L"
        Me._RB_L.Size = New System.Drawing.Size(35, 16)
        Me._RB_L.TabIndex = 1
        Me._RB_L.Text = "左"
        Me._RB_L.UseVisualStyleBackColor = True
        '
        '_GB_Rot
        '
        Me._GB_Rot.Controls.Add(Me._RB_RotNon)
        Me._GB_Rot.Controls.Add(Me._RB_RotH)
        Me._GB_Rot.Controls.Add(Me._RB_RotR)
        Me._GB_Rot.Controls.Add(Me._RB_RotV)
        Me._GB_Rot.Controls.Add(Me._RB_RotL)
        Me._GB_Rot.Location = New System.Drawing.Point(274, 4)
        Me._GB_Rot.Name = "_GB_Rot"
        Me._GB_Rot.Size = New System.Drawing.Size(218, 38)
        Me._GB_Rot.TabIndex = 3
        Me._GB_Rot.TabStop = False
        Me._GB_Rot.Text = "回転"
        '
        '_RB_RotNon
        '
        Me._RB_RotNon.AutoSize = True
        Me._RB_RotNon.Checked = True
        Me._RB_RotNon.Location = New System.Drawing.Point(170, 15)
        Me._RB_RotNon.Name = "_RB_RotNon"
        Me._RB_RotNon.Size = New System.Drawing.Size(44, 16)
        Me._RB_RotNon.TabIndex = 5
        Me._RB_RotNon.TabStop = True
        Me._RB_RotNon.Text = "無し"
        Me._RB_RotNon.UseVisualStyleBackColor = True
        '
        '_RB_RotH
        '
        Me._RB_RotH.AutoSize = True
        Me._RB_RotH.Location = New System.Drawing.Point(123, 15)
        Me._RB_RotH.Name = "_RB_RotH"
        Me._RB_RotH.Size = New System.Drawing.Size(47, 16)
        Me._RB_RotH.TabIndex = 4
        Me._RB_RotH.Text = "左右"
        Me._RB_RotH.UseVisualStyleBackColor = True
        '
        '_RB_RotR
        '
        Me._RB_RotR.AutoSize = True
        Me._RB_RotR.Location = New System.Drawing.Point(41, 15)
        Me._RB_RotR.Name = "_RB_RotR"
        Me._RB_RotR.Size = New System.Drawing.Size(35, 16)
        Me._RB_RotR.TabIndex = 2
        Me._RB_RotR.Text = "右"
        Me._RB_RotR.UseVisualStyleBackColor = True
        '
        '_RB_RotV
        '
        Me._RB_RotV.AutoSize = True
        Me._RB_RotV.Location = New System.Drawing.Point(76, 15)
        Me._RB_RotV.Name = "_RB_RotV"
        Me._RB_RotV.Size = New System.Drawing.Size(47, 16)
        Me._RB_RotV.TabIndex = 3
        Me._RB_RotV.Text = "上下"
        Me._RB_RotV.UseVisualStyleBackColor = True
        '
        '_RB_RotL
        '
        Me._RB_RotL.AutoSize = True
        Me._RB_RotL.Location = New System.Drawing.Point(6, 15)
        Me._RB_RotL.Name = "_RB_RotL"
        Me._RB_RotL.Size = New System.Drawing.Size(35, 16)
        Me._RB_RotL.TabIndex = 1
        Me._RB_RotL.Text = "左"
        Me._RB_RotL.UseVisualStyleBackColor = True
        '
        '_GB_V
        '
        Me._GB_V.Controls.Add(Me._RB_B)
        Me._GB_V.Controls.Add(Me._RB_CH)
        Me._GB_V.Controls.Add(Me._RB_T)
        Me._GB_V.Location = New System.Drawing.Point(4, 4)
        Me._GB_V.Name = "_GB_V"
        Me._GB_V.Size = New System.Drawing.Size(128, 38)
        Me._GB_V.TabIndex = 1
        Me._GB_V.TabStop = False
        Me._GB_V.Text = "縦位置"
        '
        '_RB_B
        '
        Me._RB_B.AutoSize = True
        Me._RB_B.Location = New System.Drawing.Point(88, 15)
        Me._RB_B.Name = "_RB_B"
        Me._RB_B.Size = New System.Drawing.Size(35, 16)
        Me._RB_B.TabIndex = 3
        Me._RB_B.Text = "下"
        Me._RB_B.UseVisualStyleBackColor = True
        '
        '_RB_CH
        '
        Me._RB_CH.AutoSize = True
        Me._RB_CH.Checked = True
        Me._RB_CH.Location = New System.Drawing.Point(41, 15)
        Me._RB_CH.Name = "_RB_CH"
        Me._RB_CH.Size = New System.Drawing.Size(47, 16)
        Me._RB_CH.TabIndex = 2
        Me._RB_CH.TabStop = True
        Me._RB_CH.Text = "中央"
        Me._RB_CH.UseVisualStyleBackColor = True
        '
        '_RB_T
        '
        Me._RB_T.AutoSize = True
        Me._RB_T.Location = New System.Drawing.Point(6, 15)
        Me._RB_T.Name = "_RB_T"
        Me._RB_T.Size = New System.Drawing.Size(35, 16)
        Me._RB_T.TabIndex = 1
        Me._RB_T.Text = "上"
        Me._RB_T.UseVisualStyleBackColor = True
        '
        '_L01
        '
        Me._L01.AutoSize = True
        Me._L01.Location = New System.Drawing.Point(19, 79)
        Me._L01.Name = "_L01"
        Me._L01.Size = New System.Drawing.Size(29, 12)
        Me._L01.TabIndex = 21
        Me._L01.Text = "線幅"
        '
        '_L02
        '
        Me._L02.AutoSize = True
        Me._L02.Location = New System.Drawing.Point(98, 79)
        Me._L02.Name = "_L02"
        Me._L02.Size = New System.Drawing.Size(33, 12)
        Me._L02.TabIndex = 26
        Me._L02.Text = "ｱﾙﾌｧ"
        '
        '_L03
        '
        Me._L03.AutoSize = True
        Me._L03.Location = New System.Drawing.Point(9, 100)
        Me._L03.Name = "_L03"
        Me._L03.Size = New System.Drawing.Size(41, 12)
        Me._L03.TabIndex = 28
        Me._L03.Text = "最小幅"
        '
        '_L04
        '
        Me._L04.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._L04.AutoSize = True
        Me._L04.Location = New System.Drawing.Point(93, 100)
        Me._L04.Name = "_L04"
        Me._L04.Size = New System.Drawing.Size(41, 12)
        Me._L04.TabIndex = 30
        Me._L04.Text = "最小高"
        '
        '_L05
        '
        Me._L05.AutoSize = True
        Me._L05.Location = New System.Drawing.Point(177, 112)
        Me._L05.Name = "_L05"
        Me._L05.Size = New System.Drawing.Size(41, 12)
        Me._L05.TabIndex = 32
        Me._L05.Text = "最大幅"
        '
        '_L06
        '
        Me._L06.AutoSize = True
        Me._L06.Location = New System.Drawing.Point(261, 112)
        Me._L06.Name = "_L06"
        Me._L06.Size = New System.Drawing.Size(41, 12)
        Me._L06.TabIndex = 34
        Me._L06.Text = "最大高"
        '
        '_L08
        '
        Me._L08.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._L08.AutoSize = True
        Me._L08.Location = New System.Drawing.Point(14, 120)
        Me._L08.Name = "_L08"
        Me._L08.Size = New System.Drawing.Size(36, 12)
        Me._L08.TabIndex = 39
        Me._L08.Text = "表示X"
        '
        '_L09
        '
        Me._L09.AutoSize = True
        Me._L09.Location = New System.Drawing.Point(118, 120)
        Me._L09.Name = "_L09"
        Me._L09.Size = New System.Drawing.Size(12, 12)
        Me._L09.TabIndex = 41
        Me._L09.Text = "Y"
        '
        '_L10
        '
        Me._L10.AutoSize = True
        Me._L10.Location = New System.Drawing.Point(202, 132)
        Me._L10.Name = "_L10"
        Me._L10.Size = New System.Drawing.Size(14, 12)
        Me._L10.TabIndex = 43
        Me._L10.Text = "W"
        '
        '_L11
        '
        Me._L11.AutoSize = True
        Me._L11.Location = New System.Drawing.Point(286, 132)
        Me._L11.Name = "_L11"
        Me._L11.Size = New System.Drawing.Size(13, 12)
        Me._L11.TabIndex = 145
        Me._L11.Text = "H"
        '
        '_L12
        '
        Me._L12.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._L12.AutoSize = True
        Me._L12.Location = New System.Drawing.Point(358, 133)
        Me._L12.Name = "_L12"
        Me._L12.Size = New System.Drawing.Size(36, 12)
        Me._L12.TabIndex = 148
        Me._L12.Text = "選択X"
        '
        '_L13
        '
        Me._L13.AutoSize = True
        Me._L13.Location = New System.Drawing.Point(437, 133)
        Me._L13.Name = "_L13"
        Me._L13.Size = New System.Drawing.Size(12, 12)
        Me._L13.TabIndex = 50
        Me._L13.Text = "Y"
        '
        '_L14
        '
        Me._L14.AutoSize = True
        Me._L14.Location = New System.Drawing.Point(492, 133)
        Me._L14.Name = "_L14"
        Me._L14.Size = New System.Drawing.Size(14, 12)
        Me._L14.TabIndex = 52
        Me._L14.Text = "W"
        '
        '_L15
        '
        Me._L15.AutoSize = True
        Me._L15.Location = New System.Drawing.Point(549, 133)
        Me._L15.Name = "_L15"
        Me._L15.Size = New System.Drawing.Size(13, 12)
        Me._L15.TabIndex = 54
        Me._L15.Text = "H"
        '
        '_L16
        '
        Me._L16.AutoSize = True
        Me._L16.Location = New System.Drawing.Point(182, 156)
        Me._L16.Name = "_L16"
        Me._L16.Size = New System.Drawing.Size(36, 12)
        Me._L16.TabIndex = 55
        Me._L16.Text = "ｽｹｰﾙ"
        '
        '_L17
        '
        Me._L17.AutoSize = True
        Me._L17.Location = New System.Drawing.Point(179, 83)
        Me._L17.Name = "_L17"
        Me._L17.Size = New System.Drawing.Size(93, 12)
        Me._L17.TabIndex = 56
        Me._L17.Text = "(1:不透明 0:透明)"
        '
        '_L18
        '
        Me._L18.AutoSize = True
        Me._L18.Location = New System.Drawing.Point(456, 91)
        Me._L18.Name = "_L18"
        Me._L18.Size = New System.Drawing.Size(17, 12)
        Me._L18.TabIndex = 60
        Me._L18.Text = "->"
        '
        '_L19
        '
        Me._L19.AutoSize = True
        Me._L19.Location = New System.Drawing.Point(8, 197)
        Me._L19.Name = "_L19"
        Me._L19.Size = New System.Drawing.Size(41, 12)
        Me._L19.TabIndex = 72
        Me._L19.Text = "上余白"
        '
        '_L20
        '
        Me._L20.AutoSize = True
        Me._L20.Location = New System.Drawing.Point(95, 197)
        Me._L20.Name = "_L20"
        Me._L20.Size = New System.Drawing.Size(41, 12)
        Me._L20.TabIndex = 74
        Me._L20.Text = "下余白"
        '
        '_L21
        '
        Me._L21.AutoSize = True
        Me._L21.Location = New System.Drawing.Point(182, 197)
        Me._L21.Name = "_L21"
        Me._L21.Size = New System.Drawing.Size(41, 12)
        Me._L21.TabIndex = 76
        Me._L21.Text = "左余白"
        '
        '_L22
        '
        Me._L22.AutoSize = True
        Me._L22.Location = New System.Drawing.Point(269, 197)
        Me._L22.Name = "_L22"
        Me._L22.Size = New System.Drawing.Size(41, 12)
        Me._L22.TabIndex = 78
        Me._L22.Text = "右余白"
        '
        '_L23
        '
        Me._L23.AutoSize = True
        Me._L23.Location = New System.Drawing.Point(9, 141)
        Me._L23.Name = "_L23"
        Me._L23.Size = New System.Drawing.Size(41, 12)
        Me._L23.TabIndex = 70
        Me._L23.Text = "縦横比"
        '
        '_L24
        '
        Me._L24.AutoSize = True
        Me._L24.Location = New System.Drawing.Point(589, 91)
        Me._L24.Name = "_L24"
        Me._L24.Size = New System.Drawing.Size(17, 12)
        Me._L24.TabIndex = 65
        Me._L24.Text = "->"
        '
        '_L25
        '
        Me._L25.AutoSize = True
        Me._L25.Location = New System.Drawing.Point(187, 175)
        Me._L25.Name = "_L25"
        Me._L25.Size = New System.Drawing.Size(20, 12)
        Me._L25.TabIndex = 68
        Me._L25.Text = "PB"
        '
        '_L26
        '
        Me._L26.AutoSize = True
        Me._L26.Location = New System.Drawing.Point(362, 200)
        Me._L26.Name = "_L26"
        Me._L26.Size = New System.Drawing.Size(51, 12)
        Me._L26.TabIndex = 82
        Me._L26.Text = "ファイル名"
        '
        '_L_Asp
        '
        Me._L_Asp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_Asp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_Asp.Location = New System.Drawing.Point(99, 138)
        Me._L_Asp.Name = "_L_Asp"
        Me._L_Asp.Size = New System.Drawing.Size(78, 18)
        Me._L_Asp.TabIndex = 51
        Me._L_Asp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_L_File
        '
        Me._L_File.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_File.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_File.Location = New System.Drawing.Point(356, 108)
        Me._L_File.Name = "_L_File"
        Me._L_File.Size = New System.Drawing.Size(304, 19)
        Me._L_File.TabIndex = 34
        Me._L_File.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._TT.SetToolTip(Me._L_File, "書庫内のファイル等ドロップ出来ないファイルを渡すときにここへ")
        '
        '_L_ImgSiz
        '
        Me._L_ImgSiz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_ImgSiz.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_ImgSiz.Location = New System.Drawing.Point(356, 88)
        Me._L_ImgSiz.Name = "_L_ImgSiz"
        Me._L_ImgSiz.Size = New System.Drawing.Size(95, 18)
        Me._L_ImgSiz.TabIndex = 21
        Me._L_ImgSiz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._TT.SetToolTip(Me._L_ImgSiz, "画像のサイズ")
        '
        '_L_PB
        '
        Me._L_PB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_PB.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_PB.Location = New System.Drawing.Point(219, 173)
        Me._L_PB.Name = "_L_PB"
        Me._L_PB.Size = New System.Drawing.Size(126, 18)
        Me._L_PB.TabIndex = 63
        Me._L_PB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._TT.SetToolTip(Me._L_PB, "PBのサイズ")
        '
        '_L_PBDsp
        '
        Me._L_PBDsp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_PBDsp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_PBDsp.Location = New System.Drawing.Point(606, 88)
        Me._L_PBDsp.Name = "_L_PBDsp"
        Me._L_PBDsp.Size = New System.Drawing.Size(110, 18)
        Me._L_PBDsp.TabIndex = 23
        Me._L_PBDsp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._TT.SetToolTip(Me._L_PBDsp, "PBの表示")
        '
        '_L_Scl
        '
        Me._L_Scl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_Scl.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_Scl.Location = New System.Drawing.Point(219, 153)
        Me._L_Scl.Name = "_L_Scl"
        Me._L_Scl.Size = New System.Drawing.Size(126, 18)
        Me._L_Scl.TabIndex = 52
        Me._L_Scl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._TT.SetToolTip(Me._L_Scl, "表示倍率")
        '
        '_L_SelRect
        '
        Me._L_SelRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_SelRect.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_SelRect.Location = New System.Drawing.Point(356, 152)
        Me._L_SelRect.Name = "_L_SelRect"
        Me._L_SelRect.Size = New System.Drawing.Size(304, 19)
        Me._L_SelRect.TabIndex = 53
        Me._L_SelRect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_L_SelRectDsp
        '
        Me._L_SelRectDsp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_SelRectDsp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_SelRectDsp.Location = New System.Drawing.Point(356, 173)
        Me._L_SelRectDsp.Name = "_L_SelRectDsp"
        Me._L_SelRectDsp.Size = New System.Drawing.Size(304, 19)
        Me._L_SelRectDsp.TabIndex = 64
        Me._L_SelRectDsp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_L_SelSize
        '
        Me._L_SelSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_SelSize.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_SelSize.Location = New System.Drawing.Point(473, 88)
        Me._L_SelSize.Name = "_L_SelSize"
        Me._L_SelSize.Size = New System.Drawing.Size(110, 18)
        Me._L_SelSize.TabIndex = 22
        Me._L_SelSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._TT.SetToolTip(Me._L_SelSize, "表示する部分のサイズ")
        '
        '_L_Spc_B
        '
        Me._L_Spc_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_Spc_B.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_Spc_B.Location = New System.Drawing.Point(136, 194)
        Me._L_Spc_B.Name = "_L_Spc_B"
        Me._L_Spc_B.Size = New System.Drawing.Size(46, 18)
        Me._L_Spc_B.TabIndex = 73
        Me._L_Spc_B.Text = "0"
        Me._L_Spc_B.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_L_Spc_L
        '
        Me._L_Spc_L.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_Spc_L.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_Spc_L.Location = New System.Drawing.Point(223, 194)
        Me._L_Spc_L.Name = "_L_Spc_L"
        Me._L_Spc_L.Size = New System.Drawing.Size(46, 18)
        Me._L_Spc_L.TabIndex = 75
        Me._L_Spc_L.Text = "0"
        Me._L_Spc_L.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_L_Spc_R
        '
        Me._L_Spc_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_Spc_R.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_Spc_R.Location = New System.Drawing.Point(310, 194)
        Me._L_Spc_R.Name = "_L_Spc_R"
        Me._L_Spc_R.Size = New System.Drawing.Size(46, 18)
        Me._L_Spc_R.TabIndex = 77
        Me._L_Spc_R.Text = "0"
        Me._L_Spc_R.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_L_Spc_T
        '
        Me._L_Spc_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._L_Spc_T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_Spc_T.Location = New System.Drawing.Point(49, 194)
        Me._L_Spc_T.Name = "_L_Spc_T"
        Me._L_Spc_T.Size = New System.Drawing.Size(46, 18)
        Me._L_Spc_T.TabIndex = 71
        Me._L_Spc_T.Text = "0"
        Me._L_Spc_T.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_P
        '
        Me._P.AutoScroll = True
        Me._P.AutoSize = True
        Me._P.Controls.Add(Me._PB)
        Me._P.Dock = System.Windows.Forms.DockStyle.Fill
        Me._P.Location = New System.Drawing.Point(0, 0)
        Me._P.Name = "_P"
        Me._P.Size = New System.Drawing.Size(736, 398)
        Me._P.TabIndex = 7
        '
        '_PB
        '
        Me._PB.AllowDrop = True
        Me._PB.BackColor = System.Drawing.Color.Black
        Me._PB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._PB.Cursor = System.Windows.Forms.Cursors.Arrow
        Me._PB.Dock = System.Windows.Forms.DockStyle.Fill
        Me._PB.Location = New System.Drawing.Point(0, 0)
        Me._PB.Margin = New System.Windows.Forms.Padding(0)
        Me._PB.Name = "_PB"
        Me._PB.OzAlignBottom = False
        Me._PB.OzAlignHightCenter = True
        Me._PB.OzAlignLeft = False
        Me._PB.OzAlignRight = False
        Me._PB.OzAlignTop = False
        Me._PB.OzAlignWidthCenter = True
        Me._PB.OzAllowClear = False
        Me._PB.OzAllowCopyClipBoard = False
        Me._PB.OzAllowKeyMove = False
        Me._PB.OzAllowMenu = True
        Me._PB.OzAllowOuterDrag = False
        Me._PB.OzAllowPaste = False
        Me._PB.OzAllowReset = False
        Me._PB.OzAllowSelect = True
        Me._PB.OzAllowWheel = True
        Me._PB.OzAllowZip = False
        Me._PB.OzAlpha = 1.0!
        Me._PB.OzAspectRatio = 0.0!
        Me._PB.OzCommentColor = System.Drawing.Color.Blue
        Me._PB.OzCommentFont = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._PB.OzCommentText = ""
        Me._PB.OzCurrentScale = 100.0!
        Me._PB.OzDisplayRectangle = New System.Drawing.Rectangle(0, 0, 1, 1)
        Me._PB.OzDotLine = True
        Me._PB.OzDragOuter = False
        Me._PB.OzEnableComment = False
        Me._PB.OzEnableTooltip = False
        Me._PB.OzFlipHorizontal = False
        Me._PB.OzFlipVertical = False
        Me._PB.OzGripHandleColor = System.Drawing.Color.Red
        Me._PB.OzImageFile = "*"
        Me._PB.OzInnerFit = False
        Me._PB.OzMaximumHeight = 1
        Me._PB.OzMaximumWidth = 1
        Me._PB.OzMinimumHeight = 0
        Me._PB.OzMinimumWidth = 0
        Me._PB.OzNormalDrop = False
        Me._PB.OzNoRotation = False
        Me._PB.OzOuterFit = True
        Me._PB.OzRotateLeft = False
        Me._PB.OzRotateRight = False
        Me._PB.OzSelectedRectangle = New System.Drawing.Rectangle(0, 0, 0, 0)
        Me._PB.OzSelectedRectangleColor = System.Drawing.Color.Yellow
        Me._PB.OzSelectedRectangleWidth = 1
        Me._PB.OzSelectMode = OzPB._EnumSelMode.DragMode
        Me._PB.OzSrcBitmap = CType(resources.GetObject("_PB.OzSrcBitmap"), System.Drawing.Bitmap)
        Me._PB.Size = New System.Drawing.Size(736, 398)
        Me._PB.TabIndex = 6
        Me._PB.TabStop = False
        '
        '_PB_Sel
        '
        Me._PB_Sel.AllowDrop = True
        Me._PB_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._PB_Sel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._PB_Sel.Cursor = System.Windows.Forms.Cursors.Arrow
        Me._PB_Sel.Location = New System.Drawing.Point(663, 112)
        Me._PB_Sel.Margin = New System.Windows.Forms.Padding(0)
        Me._PB_Sel.Name = "_PB_Sel"
        Me._PB_Sel.OzAlignBottom = False
        Me._PB_Sel.OzAlignHightCenter = True
        Me._PB_Sel.OzAlignLeft = False
        Me._PB_Sel.OzAlignRight = False
        Me._PB_Sel.OzAlignTop = False
        Me._PB_Sel.OzAlignWidthCenter = True
        Me._PB_Sel.OzAllowClear = False
        Me._PB_Sel.OzAllowCopyClipBoard = False
        Me._PB_Sel.OzAllowKeyMove = False
        Me._PB_Sel.OzAllowMenu = False
        Me._PB_Sel.OzAllowOuterDrag = False
        Me._PB_Sel.OzAllowPaste = False
        Me._PB_Sel.OzAllowReset = False
        Me._PB_Sel.OzAllowSelect = False
        Me._PB_Sel.OzAllowWheel = False
        Me._PB_Sel.OzAllowZip = False
        Me._PB_Sel.OzAlpha = 1.0!
        Me._PB_Sel.OzAspectRatio = 0.0!
        Me._PB_Sel.OzCommentColor = System.Drawing.Color.Blue
        Me._PB_Sel.OzCommentFont = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._PB_Sel.OzCommentText = ""
        Me._PB_Sel.OzCurrentScale = 66.0!
        Me._PB_Sel.OzDisplayRectangle = New System.Drawing.Rectangle(0, 0, 1, 1)
        Me._PB_Sel.OzDotLine = True
        Me._PB_Sel.OzDragOuter = False
        Me._PB_Sel.OzEnableComment = False
        Me._PB_Sel.OzEnableTooltip = False
        Me._PB_Sel.OzFlipHorizontal = False
        Me._PB_Sel.OzFlipVertical = False
        Me._PB_Sel.OzGripHandleColor = System.Drawing.Color.Red
        Me._PB_Sel.OzImageFile = "*"
        Me._PB_Sel.OzInnerFit = False
        Me._PB_Sel.OzMaximumHeight = 1
        Me._PB_Sel.OzMaximumWidth = 1
        Me._PB_Sel.OzMinimumHeight = 0
        Me._PB_Sel.OzMinimumWidth = 0
        Me._PB_Sel.OzNormalDrop = False
        Me._PB_Sel.OzNoRotation = False
        Me._PB_Sel.OzOuterFit = True
        Me._PB_Sel.OzRotateLeft = False
        Me._PB_Sel.OzRotateRight = False
        Me._PB_Sel.OzSelectedRectangle = New System.Drawing.Rectangle(0, 0, 0, 0)
        Me._PB_Sel.OzSelectedRectangleColor = System.Drawing.Color.Yellow
        Me._PB_Sel.OzSelectedRectangleWidth = 1
        Me._PB_Sel.OzSelectMode = OzPB._EnumSelMode.DragMode
        Me._PB_Sel.OzSrcBitmap = CType(resources.GetObject("_PB_Sel.OzSrcBitmap"), System.Drawing.Bitmap)
        Me._PB_Sel.Size = New System.Drawing.Size(66, 80)
        Me._PB_Sel.TabIndex = 7
        Me._PB_Sel.TabStop = False
        Me._TT.SetToolTip(Me._PB_Sel, "選択されている画像")
        '
        '_SC
        '
        Me._SC.BackColor = System.Drawing.Color.Transparent
        Me._SC.Dock = System.Windows.Forms.DockStyle.Fill
        Me._SC.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me._SC.IsSplitterFixed = True
        Me._SC.Location = New System.Drawing.Point(0, 0)
        Me._SC.Margin = New System.Windows.Forms.Padding(0)
        Me._SC.Name = "_SC"
        Me._SC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        '_SC.Panel1
        '
        Me._SC.Panel1.BackColor = System.Drawing.Color.Transparent
        Me._SC.Panel1.Controls.Add(Me._P)
        '
        '_SC.Panel2
        '
        Me._SC.Panel2.BackColor = System.Drawing.Color.LightGray
        Me._SC.Panel2.Controls.Add(Me._B_CCol)
        Me._SC.Panel2.Controls.Add(Me._B_Clip)
        Me._SC.Panel2.Controls.Add(Me._B_File)
        Me._SC.Panel2.Controls.Add(Me._B_Hcol)
        Me._SC.Panel2.Controls.Add(Me._B_Img)
        Me._SC.Panel2.Controls.Add(Me._B_Lcol)
        Me._SC.Panel2.Controls.Add(Me._B_SetRect)
        Me._SC.Panel2.Controls.Add(Me._CbBx_SelMode)
        Me._SC.Panel2.Controls.Add(Me._PB_Sel)
        Me._SC.Panel2.Controls.Add(Me._TB_Alpha)
        Me._SC.Panel2.Controls.Add(Me._TB_Asp)
        Me._SC.Panel2.Controls.Add(Me._TB_Cmnt)
        Me._SC.Panel2.Controls.Add(Me._TB_DspH)
        Me._SC.Panel2.Controls.Add(Me._TB_DspW)
        Me._SC.Panel2.Controls.Add(Me._TB_DspX)
        Me._SC.Panel2.Controls.Add(Me._TB_DspY)
        Me._SC.Panel2.Controls.Add(Me._TB_File)
        Me._SC.Panel2.Controls.Add(Me._TB_LinW)
        Me._SC.Panel2.Controls.Add(Me._TB_MaxH)
        Me._SC.Panel2.Controls.Add(Me._TB_MaxW)
        Me._SC.Panel2.Controls.Add(Me._TB_MinH)
        Me._SC.Panel2.Controls.Add(Me._TB_MinW)
        Me._SC.Panel2.Controls.Add(Me._TB_SelH)
        Me._SC.Panel2.Controls.Add(Me._TB_SelW)
        Me._SC.Panel2.Controls.Add(Me._TB_SelX)
        Me._SC.Panel2.Controls.Add(Me._TB_SelY)
        Me._SC.Panel2.Controls.Add(Me._ChkB_AlwMov)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Clip)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Clr)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Comnt)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Dot)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Loop)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Mnu)
        Me._SC.Panel2.Controls.Add(Me._ChkB_OutDrag)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Outer)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Paste)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Reset)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Sel)
        Me._SC.Panel2.Controls.Add(Me._ChkB_TT)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Whl)
        Me._SC.Panel2.Controls.Add(Me._ChkB_Zip)
        Me._SC.Panel2.Controls.Add(Me._GB_Fit)
        Me._SC.Panel2.Controls.Add(Me._GB_H)
        Me._SC.Panel2.Controls.Add(Me._GB_Rot)
        Me._SC.Panel2.Controls.Add(Me._GB_V)
        Me._SC.Panel2.Controls.Add(Me._L01)
        Me._SC.Panel2.Controls.Add(Me._L02)
        Me._SC.Panel2.Controls.Add(Me._L03)
        Me._SC.Panel2.Controls.Add(Me._L04)
        Me._SC.Panel2.Controls.Add(Me._L05)
        Me._SC.Panel2.Controls.Add(Me._L06)
        Me._SC.Panel2.Controls.Add(Me._L08)
        Me._SC.Panel2.Controls.Add(Me._L09)
        Me._SC.Panel2.Controls.Add(Me._L10)
        Me._SC.Panel2.Controls.Add(Me._L11)
        Me._SC.Panel2.Controls.Add(Me._L12)
        Me._SC.Panel2.Controls.Add(Me._L13)
        Me._SC.Panel2.Controls.Add(Me._L14)
        Me._SC.Panel2.Controls.Add(Me._L15)
        Me._SC.Panel2.Controls.Add(Me._L16)
        Me._SC.Panel2.Controls.Add(Me._L17)
        Me._SC.Panel2.Controls.Add(Me._L18)
        Me._SC.Panel2.Controls.Add(Me._L19)
        Me._SC.Panel2.Controls.Add(Me._L20)
        Me._SC.Panel2.Controls.Add(Me._L21)
        Me._SC.Panel2.Controls.Add(Me._L22)
        Me._SC.Panel2.Controls.Add(Me._L23)
        Me._SC.Panel2.Controls.Add(Me._L24)
        Me._SC.Panel2.Controls.Add(Me._L25)
        Me._SC.Panel2.Controls.Add(Me._L26)
        Me._SC.Panel2.Controls.Add(Me._L_Asp)
        Me._SC.Panel2.Controls.Add(Me._L_File)
        Me._SC.Panel2.Controls.Add(Me._L_ImgSiz)
        Me._SC.Panel2.Controls.Add(Me._L_PB)
        Me._SC.Panel2.Controls.Add(Me._L_PBDsp)
        Me._SC.Panel2.Controls.Add(Me._L_Scl)
        Me._SC.Panel2.Controls.Add(Me._L_SelRect)
        Me._SC.Panel2.Controls.Add(Me._L_SelRectDsp)
        Me._SC.Panel2.Controls.Add(Me._L_SelSize)
        Me._SC.Panel2.Controls.Add(Me._L_Spc_B)
        Me._SC.Panel2.Controls.Add(Me._L_Spc_L)
        Me._SC.Panel2.Controls.Add(Me._L_Spc_R)
        Me._SC.Panel2.Controls.Add(Me._L_Spc_T)
        Me._SC.Size = New System.Drawing.Size(736, 617)
        Me._SC.SplitterDistance = 398
        Me._SC.SplitterWidth = 2
        Me._SC.TabIndex = 10
        '
        '_TB_Alpha
        '
        Me._TB_Alpha.Location = New System.Drawing.Point(134, 75)
        Me._TB_Alpha.Name = "_TB_Alpha"
        Me._TB_Alpha.Size = New System.Drawing.Size(43, 19)
        Me._TB_Alpha.TabIndex = 20
        Me._TB_Alpha.Tag = "0.5"
        Me._TB_Alpha.Text = "0.5"
        Me._TB_Alpha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._TT.SetToolTip(Me._TB_Alpha, "透明度")
        '
        '_TB_Asp
        '
        Me._TB_Asp.Location = New System.Drawing.Point(50, 137)
        Me._TB_Asp.Name = "_TB_Asp"
        Me._TB_Asp.Size = New System.Drawing.Size(43, 19)
        Me._TB_Asp.TabIndex = 50
        Me._TB_Asp.Tag = "0"
        Me._TB_Asp.Text = "0"
        Me._TB_Asp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._TT.SetToolTip(Me._TB_Asp, "選択枠の縦横比を固定する時に使います")
        '
        '_TB_Cmnt
        '
        Me._TB_Cmnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._TB_Cmnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_Cmnt.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TB_Cmnt.ForeColor = System.Drawing.Color.Green
        Me._TB_Cmnt.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me._TB_Cmnt.Location = New System.Drawing.Point(592, 60)
        Me._TB_Cmnt.Name = "_TB_Cmnt"
        Me._TB_Cmnt.Size = New System.Drawing.Size(136, 20)
        Me._TB_Cmnt.TabIndex = 17
        Me._TB_Cmnt.Tag = ""
        '
        '_TB_DspH
        '
        Me._TB_DspH.AcceptsReturn = True
        Me._TB_DspH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._TB_DspH.Location = New System.Drawing.Point(302, 129)
        Me._TB_DspH.Name = "_TB_DspH"
        Me._TB_DspH.Size = New System.Drawing.Size(43, 19)
        Me._TB_DspH.TabIndex = 43
        Me._TB_DspH.Tag = "0"
        Me._TB_DspH.Text = "0"
        Me._TB_DspH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_DspW
        '
        Me._TB_DspW.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._TB_DspW.Location = New System.Drawing.Point(218, 129)
        Me._TB_DspW.Name = "_TB_DspW"
        Me._TB_DspW.Size = New System.Drawing.Size(43, 19)
        Me._TB_DspW.TabIndex = 42
        Me._TB_DspW.Tag = "0"
        Me._TB_DspW.Text = "0"
        Me._TB_DspW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_DspX
        '
        Me._TB_DspX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._TB_DspX.Location = New System.Drawing.Point(50, 117)
        Me._TB_DspX.Name = "_TB_DspX"
        Me._TB_DspX.Size = New System.Drawing.Size(43, 19)
        Me._TB_DspX.TabIndex = 40
        Me._TB_DspX.Tag = "0"
        Me._TB_DspX.Text = "0"
        Me._TB_DspX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_DspY
        '
        Me._TB_DspY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._TB_DspY.Location = New System.Drawing.Point(134, 117)
        Me._TB_DspY.Name = "_TB_DspY"
        Me._TB_DspY.Size = New System.Drawing.Size(43, 19)
        Me._TB_DspY.TabIndex = 41
        Me._TB_DspY.Tag = "0"
        Me._TB_DspY.Text = "0"
        Me._TB_DspY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_File
        '
        Me._TB_File.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_File.Location = New System.Drawing.Point(413, 193)
        Me._TB_File.Name = "_TB_File"
        Me._TB_File.Size = New System.Drawing.Size(311, 19)
        Me._TB_File.TabIndex = 81
        Me._TB_File.Tag = ""
        '
        '_TB_LinW
        '
        Me._TB_LinW.Location = New System.Drawing.Point(50, 75)
        Me._TB_LinW.Name = "_TB_LinW"
        Me._TB_LinW.Size = New System.Drawing.Size(31, 19)
        Me._TB_LinW.TabIndex = 11
        Me._TB_LinW.Tag = "1"
        Me._TB_LinW.Text = "1"
        Me._TB_LinW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._TT.SetToolTip(Me._TB_LinW, "選択枠の線の太さ")
        '
        '_TB_MaxH
        '
        Me._TB_MaxH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_MaxH.Location = New System.Drawing.Point(302, 109)
        Me._TB_MaxH.Name = "_TB_MaxH"
        Me._TB_MaxH.Size = New System.Drawing.Size(43, 19)
        Me._TB_MaxH.TabIndex = 33
        Me._TB_MaxH.Tag = "0"
        Me._TB_MaxH.Text = "0"
        Me._TB_MaxH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._TT.SetToolTip(Me._TB_MaxH, "制限値")
        '
        '_TB_MaxW
        '
        Me._TB_MaxW.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_MaxW.Location = New System.Drawing.Point(218, 109)
        Me._TB_MaxW.Name = "_TB_MaxW"
        Me._TB_MaxW.Size = New System.Drawing.Size(43, 19)
        Me._TB_MaxW.TabIndex = 32
        Me._TB_MaxW.Tag = "0"
        Me._TB_MaxW.Text = "0"
        Me._TB_MaxW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._TT.SetToolTip(Me._TB_MaxW, "制限値")
        '
        '_TB_MinH
        '
        Me._TB_MinH.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_MinH.Location = New System.Drawing.Point(134, 97)
        Me._TB_MinH.Name = "_TB_MinH"
        Me._TB_MinH.Size = New System.Drawing.Size(43, 19)
        Me._TB_MinH.TabIndex = 31
        Me._TB_MinH.Tag = "0"
        Me._TB_MinH.Text = "0"
        Me._TB_MinH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._TT.SetToolTip(Me._TB_MinH, "制限値")
        '
        '_TB_MinW
        '
        Me._TB_MinW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_MinW.Location = New System.Drawing.Point(50, 97)
        Me._TB_MinW.Name = "_TB_MinW"
        Me._TB_MinW.Size = New System.Drawing.Size(43, 19)
        Me._TB_MinW.TabIndex = 30
        Me._TB_MinW.Tag = "0"
        Me._TB_MinW.Text = "0"
        Me._TB_MinW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._TT.SetToolTip(Me._TB_MinW, "制限値")
        '
        '_TB_SelH
        '
        Me._TB_SelH.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_SelH.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._TB_SelH.Location = New System.Drawing.Point(562, 130)
        Me._TB_SelH.Name = "_TB_SelH"
        Me._TB_SelH.Size = New System.Drawing.Size(43, 19)
        Me._TB_SelH.TabIndex = 47
        Me._TB_SelH.Tag = "0"
        Me._TB_SelH.Text = "0"
        Me._TB_SelH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_SelW
        '
        Me._TB_SelW.AcceptsTab = True
        Me._TB_SelW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_SelW.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._TB_SelW.Location = New System.Drawing.Point(506, 130)
        Me._TB_SelW.Name = "_TB_SelW"
        Me._TB_SelW.Size = New System.Drawing.Size(43, 19)
        Me._TB_SelW.TabIndex = 46
        Me._TB_SelW.Tag = "0"
        Me._TB_SelW.Text = "0"
        Me._TB_SelW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_SelX
        '
        Me._TB_SelX.AcceptsReturn = True
        Me._TB_SelX.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_SelX.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._TB_SelX.Location = New System.Drawing.Point(394, 130)
        Me._TB_SelX.Name = "_TB_SelX"
        Me._TB_SelX.Size = New System.Drawing.Size(43, 19)
        Me._TB_SelX.TabIndex = 44
        Me._TB_SelX.Tag = "0"
        Me._TB_SelX.Text = "0"
        Me._TB_SelX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_SelY
        '
        Me._TB_SelY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._TB_SelY.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._TB_SelY.Location = New System.Drawing.Point(449, 130)
        Me._TB_SelY.Name = "_TB_SelY"
        Me._TB_SelY.Size = New System.Drawing.Size(43, 19)
        Me._TB_SelY.TabIndex = 45
        Me._TB_SelY.Tag = "0"
        Me._TB_SelY.Text = "0"
        Me._TB_SelY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_Sts
        '
        Me._Sts.BackColor = System.Drawing.SystemColors.Control
        Me._Sts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StsMsg1, Me._StsMsg2, Me._StsMsg3})
        Me._Sts.Location = New System.Drawing.Point(0, 595)
        Me._Sts.Name = "_Sts"
        Me._Sts.Size = New System.Drawing.Size(736, 22)
        Me._Sts.TabIndex = 11
        Me._Sts.Text = "StatusStrip1"
        '
        '_StsMsg1
        '
        Me._StsMsg1.AutoSize = False
        Me._StsMsg1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StsMsg1.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me._StsMsg1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._StsMsg1.Name = "_StsMsg1"
        Me._StsMsg1.Size = New System.Drawing.Size(100, 17)
        '
        '_StsMsg2
        '
        Me._StsMsg2.AutoSize = False
        Me._StsMsg2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StsMsg2.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me._StsMsg2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._StsMsg2.Name = "_StsMsg2"
        Me._StsMsg2.Size = New System.Drawing.Size(100, 17)
        '
        '_StsMsg3
        '
        Me._StsMsg3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StsMsg3.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me._StsMsg3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._StsMsg3.Name = "_StsMsg3"
        Me._StsMsg3.Size = New System.Drawing.Size(521, 17)
        Me._StsMsg3.Spring = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(736, 617)
        Me.Controls.Add(Me._Sts)
        Me.Controls.Add(Me._SC)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PB Test"
        Me._GB_Fit.ResumeLayout(False)
        Me._GB_Fit.PerformLayout()
        Me._GB_H.ResumeLayout(False)
        Me._GB_H.PerformLayout()
        Me._GB_Rot.ResumeLayout(False)
        Me._GB_Rot.PerformLayout()
        Me._GB_V.ResumeLayout(False)
        Me._GB_V.PerformLayout()
        Me._P.ResumeLayout(False)
        CType(Me._PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PB_Sel, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SC.Panel1.ResumeLayout(False)
        Me._SC.Panel1.PerformLayout()
        Me._SC.Panel2.ResumeLayout(False)
        Me._SC.Panel2.PerformLayout()
        Me._SC.ResumeLayout(False)
        Me._Sts.ResumeLayout(False)
        Me._Sts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
