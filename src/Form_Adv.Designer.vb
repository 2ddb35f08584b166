<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Adv
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim BlendItems6 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim BlendItems7 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim BlendItems4 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim BlendItems5 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim BlendItems8 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim BlendItems9 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim BlendItems2 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim BlendItems3 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim DesignerRectTracker9 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim DesignerRectTracker10 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim DesignerRectTracker11 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim DesignerRectTracker12 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim DesignerRectTracker13 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim DesignerRectTracker14 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim DesignerRectTracker1 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim DesignerRectTracker2 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim BlendItems14 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim BlendItems15 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim DesignerRectTracker3 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim DesignerRectTracker4 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim BlendItems16 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim BlendItems17 As CustomControlsLib.cBlendItems = New CustomControlsLib.cBlendItems
        Dim DesignerRectTracker5 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim DesignerRectTracker6 As CustomControlsLib.DesignerRectTracker = New CustomControlsLib.DesignerRectTracker
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Adv))
        Me.MyTextBox1 = New CustomControlsLib.MyTextBox
        Me.tk_EqMaster = New System.Windows.Forms.TrackBar
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.MyTextBox2 = New CustomControlsLib.MyTextBox
        Me.TrackBar2 = New System.Windows.Forms.TrackBar
        Me.MyTextBox3 = New CustomControlsLib.MyTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Group_BS_Details = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lbl_Adv_BGWidth = New System.Windows.Forms.Label
        Me.txt_Adv_BGWidth = New CustomControlsLib.MyTextBox
        Me.lbl__Adv_BGColor = New System.Windows.Forms.Label
        Me.txt_Adv_BG_Color = New CustomControlsLib.MyTextBox
        Me.lbl_Adv_FineDivision = New System.Windows.Forms.Label
        Me.txt_Adv_FineDivision = New CustomControlsLib.MyTextBox
        Me.btn_Adv_Debug = New CustomControlsLib.MyButton
        Me.btn_Adv_UsemSpectrum = New CustomControlsLib.MyButton
        Me.btn_Adv_Raw_Import = New CustomControlsLib.MyButton
        Me.btn_Adv_FWHMSetBase = New CustomControlsLib.MyButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btn_Adv_ShowBG = New CustomControlsLib.MyButton
        Me.btn_Adv_ShowCurrent = New CustomControlsLib.MyButton
        Me.lbl_BS_Info = New System.Windows.Forms.Label
        Me.txt_Adv_INI = New CustomControlsLib.MyTextBox
        Me.btn_Adv_ExtraFolder = New System.Windows.Forms.Button
        Me.btn_Adv_DocsFolder = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        CType(Me.tk_EqMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_BS_Details.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyTextBox1
        '
        Me.MyTextBox1.ArrowsIncrement = 0
        Me.MyTextBox1.BackColor_Over = System.Drawing.SystemColors.Window
        Me.MyTextBox1.Increment = 0
        Me.MyTextBox1.Location = New System.Drawing.Point(7, 53)
        Me.MyTextBox1.MaxValue = 100
        Me.MyTextBox1.MinValue = 0
        Me.MyTextBox1.Name = "MyTextBox1"
        Me.MyTextBox1.NumericValue = 0
        Me.MyTextBox1.RectangleColor = System.Drawing.Color.Transparent
        Me.MyTextBox1.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.None
        Me.MyTextBox1.RoundingStep = 0
        Me.MyTextBox1.ShadowColor = System.Drawing.Color.Transparent
        Me.MyTextBox1.Size = New System.Drawing.Size(39, 20)
        Me.MyTextBox1.TabIndex = 0
        Me.MyTextBox1.Text = "0"
        '
        'tk_EqMaster
        '
        Me.tk_EqMaster.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tk_EqMaster.AutoSize = False
        Me.tk_EqMaster.LargeChange = 50
        Me.tk_EqMaster.Location = New System.Drawing.Point(7, 80)
        Me.tk_EqMaster.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tk_EqMaster.Maximum = 1000
        Me.tk_EqMaster.Minimum = -1000
        Me.tk_EqMaster.Name = "tk_EqMaster"
        Me.tk_EqMaster.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tk_EqMaster.Size = New System.Drawing.Size(31, 89)
        Me.tk_EqMaster.SmallChange = 10
        Me.tk_EqMaster.TabIndex = 60
        Me.tk_EqMaster.TickFrequency = 200
        Me.tk_EqMaster.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'TrackBar1
        '
        Me.TrackBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.LargeChange = 50
        Me.TrackBar1.Location = New System.Drawing.Point(97, 80)
        Me.TrackBar1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TrackBar1.Maximum = 1000
        Me.TrackBar1.Minimum = -1000
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar1.Size = New System.Drawing.Size(31, 89)
        Me.TrackBar1.SmallChange = 10
        Me.TrackBar1.TabIndex = 62
        Me.TrackBar1.TickFrequency = 200
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'MyTextBox2
        '
        Me.MyTextBox2.ArrowsIncrement = 0
        Me.MyTextBox2.BackColor_Over = System.Drawing.SystemColors.Window
        Me.MyTextBox2.Increment = 0
        Me.MyTextBox2.Location = New System.Drawing.Point(97, 53)
        Me.MyTextBox2.MaxValue = 100
        Me.MyTextBox2.MinValue = 0
        Me.MyTextBox2.Name = "MyTextBox2"
        Me.MyTextBox2.NumericValue = 0
        Me.MyTextBox2.RectangleColor = System.Drawing.Color.Transparent
        Me.MyTextBox2.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.None
        Me.MyTextBox2.RoundingStep = 0
        Me.MyTextBox2.ShadowColor = System.Drawing.Color.Transparent
        Me.MyTextBox2.Size = New System.Drawing.Size(39, 20)
        Me.MyTextBox2.TabIndex = 61
        Me.MyTextBox2.Text = "0"
        '
        'TrackBar2
        '
        Me.TrackBar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar2.AutoSize = False
        Me.TrackBar2.LargeChange = 50
        Me.TrackBar2.Location = New System.Drawing.Point(52, 80)
        Me.TrackBar2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TrackBar2.Maximum = 1000
        Me.TrackBar2.Minimum = -1000
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar2.Size = New System.Drawing.Size(31, 89)
        Me.TrackBar2.SmallChange = 10
        Me.TrackBar2.TabIndex = 64
        Me.TrackBar2.TickFrequency = 200
        Me.TrackBar2.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'MyTextBox3
        '
        Me.MyTextBox3.ArrowsIncrement = 0
        Me.MyTextBox3.BackColor_Over = System.Drawing.SystemColors.Window
        Me.MyTextBox3.Increment = 0
        Me.MyTextBox3.Location = New System.Drawing.Point(52, 53)
        Me.MyTextBox3.MaxValue = 100
        Me.MyTextBox3.MinValue = 0
        Me.MyTextBox3.Name = "MyTextBox3"
        Me.MyTextBox3.NumericValue = 0
        Me.MyTextBox3.RectangleColor = System.Drawing.Color.Transparent
        Me.MyTextBox3.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.None
        Me.MyTextBox3.RoundingStep = 0
        Me.MyTextBox3.ShadowColor = System.Drawing.Color.Transparent
        Me.MyTextBox3.Size = New System.Drawing.Size(39, 20)
        Me.MyTextBox3.TabIndex = 63
        Me.MyTextBox3.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Ofs (C)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(101, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Tail (A)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(56, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "Agl (B)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "y = Ax2 + Bx + C"
        '
        'Group_BS_Details
        '
        Me.Group_BS_Details.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.Group_BS_Details.Controls.Add(Me.btn_Adv_DocsFolder)
        Me.Group_BS_Details.Controls.Add(Me.btn_Adv_ExtraFolder)
        Me.Group_BS_Details.Controls.Add(Me.GroupBox2)
        Me.Group_BS_Details.Controls.Add(Me.GroupBox1)
        Me.Group_BS_Details.Controls.Add(Me.Label4)
        Me.Group_BS_Details.Controls.Add(Me.Label3)
        Me.Group_BS_Details.Controls.Add(Me.Label2)
        Me.Group_BS_Details.Controls.Add(Me.lbl_BS_Info)
        Me.Group_BS_Details.Controls.Add(Me.Label1)
        Me.Group_BS_Details.Controls.Add(Me.TrackBar2)
        Me.Group_BS_Details.Controls.Add(Me.MyTextBox3)
        Me.Group_BS_Details.Controls.Add(Me.TrackBar1)
        Me.Group_BS_Details.Controls.Add(Me.MyTextBox2)
        Me.Group_BS_Details.Controls.Add(Me.MyTextBox1)
        Me.Group_BS_Details.Controls.Add(Me.tk_EqMaster)
        Me.Group_BS_Details.ForeColor = System.Drawing.Color.Navy
        Me.Group_BS_Details.Location = New System.Drawing.Point(8, 8)
        Me.Group_BS_Details.Name = "Group_BS_Details"
        Me.Group_BS_Details.Size = New System.Drawing.Size(525, 334)
        Me.Group_BS_Details.TabIndex = 75
        Me.Group_BS_Details.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.txt_Adv_INI)
        Me.GroupBox2.Controls.Add(Me.lbl_Adv_BGWidth)
        Me.GroupBox2.Controls.Add(Me.txt_Adv_BGWidth)
        Me.GroupBox2.Controls.Add(Me.lbl__Adv_BGColor)
        Me.GroupBox2.Controls.Add(Me.txt_Adv_BG_Color)
        Me.GroupBox2.Controls.Add(Me.lbl_Adv_FineDivision)
        Me.GroupBox2.Controls.Add(Me.txt_Adv_FineDivision)
        Me.GroupBox2.Controls.Add(Me.btn_Adv_Debug)
        Me.GroupBox2.Controls.Add(Me.btn_Adv_UsemSpectrum)
        Me.GroupBox2.Controls.Add(Me.btn_Adv_Raw_Import)
        Me.GroupBox2.Controls.Add(Me.btn_Adv_FWHMSetBase)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(329, 93)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(174, 235)
        Me.GroupBox2.TabIndex = 179
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "For Testing"
        '
        'lbl_Adv_BGWidth
        '
        Me.lbl_Adv_BGWidth.AutoSize = True
        Me.lbl_Adv_BGWidth.Location = New System.Drawing.Point(16, 181)
        Me.lbl_Adv_BGWidth.Name = "lbl_Adv_BGWidth"
        Me.lbl_Adv_BGWidth.Size = New System.Drawing.Size(53, 13)
        Me.lbl_Adv_BGWidth.TabIndex = 189
        Me.lbl_Adv_BGWidth.Text = "BG Width"
        '
        'txt_Adv_BGWidth
        '
        Me.txt_Adv_BGWidth.ArrowsIncrement = 1
        Me.txt_Adv_BGWidth.BackColor_Over = System.Drawing.SystemColors.Window
        Me.txt_Adv_BGWidth.Increment = 2
        Me.txt_Adv_BGWidth.Location = New System.Drawing.Point(134, 178)
        Me.txt_Adv_BGWidth.MaxValue = 6
        Me.txt_Adv_BGWidth.MinValue = 1
        Me.txt_Adv_BGWidth.Name = "txt_Adv_BGWidth"
        Me.txt_Adv_BGWidth.NumericValue = 1
        Me.txt_Adv_BGWidth.NumericValueInteger = 1
        Me.txt_Adv_BGWidth.RectangleColor = System.Drawing.Color.Transparent
        Me.txt_Adv_BGWidth.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.None
        Me.txt_Adv_BGWidth.RoundingStep = 1
        Me.txt_Adv_BGWidth.ShadowColor = System.Drawing.Color.Transparent
        Me.txt_Adv_BGWidth.Size = New System.Drawing.Size(28, 20)
        Me.txt_Adv_BGWidth.TabIndex = 188
        Me.txt_Adv_BGWidth.Text = "1"
        Me.txt_Adv_BGWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl__Adv_BGColor
        '
        Me.lbl__Adv_BGColor.AutoSize = True
        Me.lbl__Adv_BGColor.Location = New System.Drawing.Point(16, 155)
        Me.lbl__Adv_BGColor.Name = "lbl__Adv_BGColor"
        Me.lbl__Adv_BGColor.Size = New System.Drawing.Size(49, 13)
        Me.lbl__Adv_BGColor.TabIndex = 187
        Me.lbl__Adv_BGColor.Text = "BG Color"
        '
        'txt_Adv_BG_Color
        '
        Me.txt_Adv_BG_Color.ArrowsIncrement = 0
        Me.txt_Adv_BG_Color.BackColor_Over = System.Drawing.SystemColors.Window
        Me.txt_Adv_BG_Color.Increment = 0
        Me.txt_Adv_BG_Color.Location = New System.Drawing.Point(71, 152)
        Me.txt_Adv_BG_Color.MaxValue = 4
        Me.txt_Adv_BG_Color.MinValue = 0
        Me.txt_Adv_BG_Color.Name = "txt_Adv_BG_Color"
        Me.txt_Adv_BG_Color.NumericValue = 0
        Me.txt_Adv_BG_Color.RectangleColor = System.Drawing.Color.Transparent
        Me.txt_Adv_BG_Color.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.None
        Me.txt_Adv_BG_Color.RoundingStep = 0
        Me.txt_Adv_BG_Color.ShadowColor = System.Drawing.Color.Transparent
        Me.txt_Adv_BG_Color.Size = New System.Drawing.Size(91, 20)
        Me.txt_Adv_BG_Color.TabIndex = 186
        Me.txt_Adv_BG_Color.Text = "Red"
        Me.txt_Adv_BG_Color.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Adv_FineDivision
        '
        Me.lbl_Adv_FineDivision.AutoSize = True
        Me.lbl_Adv_FineDivision.Location = New System.Drawing.Point(16, 23)
        Me.lbl_Adv_FineDivision.Name = "lbl_Adv_FineDivision"
        Me.lbl_Adv_FineDivision.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Adv_FineDivision.TabIndex = 185
        Me.lbl_Adv_FineDivision.Text = "Extra Divisions"
        '
        'txt_Adv_FineDivision
        '
        Me.txt_Adv_FineDivision.ArrowsIncrement = 2
        Me.txt_Adv_FineDivision.BackColor_Over = System.Drawing.SystemColors.Window
        Me.txt_Adv_FineDivision.Increment = 2
        Me.txt_Adv_FineDivision.Location = New System.Drawing.Point(134, 20)
        Me.txt_Adv_FineDivision.MaxValue = 4
        Me.txt_Adv_FineDivision.MinValue = 0
        Me.txt_Adv_FineDivision.Name = "txt_Adv_FineDivision"
        Me.txt_Adv_FineDivision.NumericValue = 2
        Me.txt_Adv_FineDivision.NumericValueInteger = 2
        Me.txt_Adv_FineDivision.RectangleColor = System.Drawing.Color.Transparent
        Me.txt_Adv_FineDivision.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.None
        Me.txt_Adv_FineDivision.RoundingStep = 2
        Me.txt_Adv_FineDivision.ShadowColor = System.Drawing.Color.Transparent
        Me.txt_Adv_FineDivision.Size = New System.Drawing.Size(28, 20)
        Me.txt_Adv_FineDivision.TabIndex = 184
        Me.txt_Adv_FineDivision.Text = "2"
        Me.txt_Adv_FineDivision.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_Adv_Debug
        '
        Me.btn_Adv_Debug.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker9.IsActive = False
        DesignerRectTracker9.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker9.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_Debug.CenterPtTracker = DesignerRectTracker9
        Me.btn_Adv_Debug.CheckButton = True
        Me.btn_Adv_Debug.Checked = True
        BlendItems6.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))}
        BlendItems6.iPoint = New Single() {0.0!, 0.5017921!, 1.0!}
        Me.btn_Adv_Debug.ColorFillBlend = BlendItems6
        BlendItems7.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))}
        BlendItems7.iPoint = New Single() {0.0!, 0.3309608!, 1.0!}
        Me.btn_Adv_Debug.ColorFillBlendChecked = BlendItems7
        Me.btn_Adv_Debug.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.btn_Adv_Debug.ColorFillSolidChecked = System.Drawing.SystemColors.Control
        Me.btn_Adv_Debug.Corners.All = CType(6, Short)
        Me.btn_Adv_Debug.Corners.LowerLeft = CType(6, Short)
        Me.btn_Adv_Debug.Corners.LowerRight = CType(6, Short)
        Me.btn_Adv_Debug.Corners.UpperLeft = CType(6, Short)
        Me.btn_Adv_Debug.Corners.UpperRight = CType(6, Short)
        Me.btn_Adv_Debug.DimFactorGray = -10
        Me.btn_Adv_Debug.DimFactorOver = 30
        Me.btn_Adv_Debug.FillType = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_Debug.FillTypeChecked = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_Debug.FocalPoints.CenterPtX = 0.0!
        Me.btn_Adv_Debug.FocalPoints.CenterPtY = 0.4074074!
        Me.btn_Adv_Debug.FocalPoints.FocusPtX = 0.0!
        Me.btn_Adv_Debug.FocalPoints.FocusPtY = 0.0!
        Me.btn_Adv_Debug.FocalPointsChecked.CenterPtX = 0.5045872!
        Me.btn_Adv_Debug.FocalPointsChecked.CenterPtY = 0.5!
        Me.btn_Adv_Debug.FocalPointsChecked.FocusPtX = 0.0!
        Me.btn_Adv_Debug.FocalPointsChecked.FocusPtY = 0.0!
        DesignerRectTracker10.IsActive = False
        DesignerRectTracker10.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker10.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_Debug.FocusPtTracker = DesignerRectTracker10
        Me.btn_Adv_Debug.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Adv_Debug.ForeColorChecked = System.Drawing.Color.Black
        Me.btn_Adv_Debug.Image = Nothing
        Me.btn_Adv_Debug.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_Debug.ImageIndex = 0
        Me.btn_Adv_Debug.ImageSize = New System.Drawing.Size(16, 16)
        Me.btn_Adv_Debug.Location = New System.Drawing.Point(19, 46)
        Me.btn_Adv_Debug.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Adv_Debug.Name = "btn_Adv_Debug"
        Me.btn_Adv_Debug.Shape = CustomControlsLib.MyButton.eShape.Rectangle
        Me.btn_Adv_Debug.SideImage = Nothing
        Me.btn_Adv_Debug.SideImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_Debug.SideImageSize = New System.Drawing.Size(32, 32)
        Me.btn_Adv_Debug.Size = New System.Drawing.Size(145, 18)
        Me.btn_Adv_Debug.TabIndex = 180
        Me.btn_Adv_Debug.Text = "Debug"
        Me.btn_Adv_Debug.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_Debug.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Adv_Debug.TextMargin = New System.Windows.Forms.Padding(0)
        Me.btn_Adv_Debug.TextShadow = System.Drawing.Color.Transparent
        Me.btn_Adv_Debug.TextShadowChecked = System.Drawing.Color.Empty
        '
        'btn_Adv_UsemSpectrum
        '
        Me.btn_Adv_UsemSpectrum.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker11.IsActive = False
        DesignerRectTracker11.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker11.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_UsemSpectrum.CenterPtTracker = DesignerRectTracker11
        Me.btn_Adv_UsemSpectrum.CheckButton = True
        Me.btn_Adv_UsemSpectrum.Checked = True
        BlendItems4.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))}
        BlendItems4.iPoint = New Single() {0.0!, 0.5017921!, 1.0!}
        Me.btn_Adv_UsemSpectrum.ColorFillBlend = BlendItems4
        BlendItems5.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))}
        BlendItems5.iPoint = New Single() {0.0!, 0.3309608!, 1.0!}
        Me.btn_Adv_UsemSpectrum.ColorFillBlendChecked = BlendItems5
        Me.btn_Adv_UsemSpectrum.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.btn_Adv_UsemSpectrum.ColorFillSolidChecked = System.Drawing.SystemColors.Control
        Me.btn_Adv_UsemSpectrum.Corners.All = CType(6, Short)
        Me.btn_Adv_UsemSpectrum.Corners.LowerLeft = CType(6, Short)
        Me.btn_Adv_UsemSpectrum.Corners.LowerRight = CType(6, Short)
        Me.btn_Adv_UsemSpectrum.Corners.UpperLeft = CType(6, Short)
        Me.btn_Adv_UsemSpectrum.Corners.UpperRight = CType(6, Short)
        Me.btn_Adv_UsemSpectrum.DimFactorGray = -10
        Me.btn_Adv_UsemSpectrum.DimFactorOver = 30
        Me.btn_Adv_UsemSpectrum.FillType = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_UsemSpectrum.FillTypeChecked = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_UsemSpectrum.FocalPoints.CenterPtX = 0.0!
        Me.btn_Adv_UsemSpectrum.FocalPoints.CenterPtY = 0.4074074!
        Me.btn_Adv_UsemSpectrum.FocalPoints.FocusPtX = 0.0!
        Me.btn_Adv_UsemSpectrum.FocalPoints.FocusPtY = 0.0!
        Me.btn_Adv_UsemSpectrum.FocalPointsChecked.CenterPtX = 0.5045872!
        Me.btn_Adv_UsemSpectrum.FocalPointsChecked.CenterPtY = 0.5!
        Me.btn_Adv_UsemSpectrum.FocalPointsChecked.FocusPtX = 0.0!
        Me.btn_Adv_UsemSpectrum.FocalPointsChecked.FocusPtY = 0.0!
        DesignerRectTracker12.IsActive = False
        DesignerRectTracker12.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker12.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_UsemSpectrum.FocusPtTracker = DesignerRectTracker12
        Me.btn_Adv_UsemSpectrum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Adv_UsemSpectrum.ForeColorChecked = System.Drawing.Color.Black
        Me.btn_Adv_UsemSpectrum.Image = Nothing
        Me.btn_Adv_UsemSpectrum.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_UsemSpectrum.ImageIndex = 0
        Me.btn_Adv_UsemSpectrum.ImageSize = New System.Drawing.Size(16, 16)
        Me.btn_Adv_UsemSpectrum.Location = New System.Drawing.Point(19, 127)
        Me.btn_Adv_UsemSpectrum.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Adv_UsemSpectrum.Name = "btn_Adv_UsemSpectrum"
        Me.btn_Adv_UsemSpectrum.Shape = CustomControlsLib.MyButton.eShape.Rectangle
        Me.btn_Adv_UsemSpectrum.SideImage = Nothing
        Me.btn_Adv_UsemSpectrum.SideImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_UsemSpectrum.SideImageSize = New System.Drawing.Size(32, 32)
        Me.btn_Adv_UsemSpectrum.Size = New System.Drawing.Size(145, 18)
        Me.btn_Adv_UsemSpectrum.TabIndex = 183
        Me.btn_Adv_UsemSpectrum.Text = "Use mSpectrum"
        Me.btn_Adv_UsemSpectrum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_UsemSpectrum.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Adv_UsemSpectrum.TextMargin = New System.Windows.Forms.Padding(0)
        Me.btn_Adv_UsemSpectrum.TextShadow = System.Drawing.Color.Transparent
        Me.btn_Adv_UsemSpectrum.TextShadowChecked = System.Drawing.Color.Empty
        '
        'btn_Adv_Raw_Import
        '
        Me.btn_Adv_Raw_Import.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker13.IsActive = False
        DesignerRectTracker13.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker13.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_Raw_Import.CenterPtTracker = DesignerRectTracker13
        Me.btn_Adv_Raw_Import.CheckButton = True
        Me.btn_Adv_Raw_Import.Checked = True
        BlendItems8.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))}
        BlendItems8.iPoint = New Single() {0.0!, 0.5017921!, 1.0!}
        Me.btn_Adv_Raw_Import.ColorFillBlend = BlendItems8
        BlendItems9.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))}
        BlendItems9.iPoint = New Single() {0.0!, 0.3309608!, 1.0!}
        Me.btn_Adv_Raw_Import.ColorFillBlendChecked = BlendItems9
        Me.btn_Adv_Raw_Import.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.btn_Adv_Raw_Import.ColorFillSolidChecked = System.Drawing.SystemColors.Control
        Me.btn_Adv_Raw_Import.Corners.All = CType(6, Short)
        Me.btn_Adv_Raw_Import.Corners.LowerLeft = CType(6, Short)
        Me.btn_Adv_Raw_Import.Corners.LowerRight = CType(6, Short)
        Me.btn_Adv_Raw_Import.Corners.UpperLeft = CType(6, Short)
        Me.btn_Adv_Raw_Import.Corners.UpperRight = CType(6, Short)
        Me.btn_Adv_Raw_Import.DimFactorGray = -10
        Me.btn_Adv_Raw_Import.DimFactorOver = 30
        Me.btn_Adv_Raw_Import.FillType = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_Raw_Import.FillTypeChecked = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_Raw_Import.FocalPoints.CenterPtX = 0.0!
        Me.btn_Adv_Raw_Import.FocalPoints.CenterPtY = 0.4074074!
        Me.btn_Adv_Raw_Import.FocalPoints.FocusPtX = 0.0!
        Me.btn_Adv_Raw_Import.FocalPoints.FocusPtY = 0.0!
        Me.btn_Adv_Raw_Import.FocalPointsChecked.CenterPtX = 0.5045872!
        Me.btn_Adv_Raw_Import.FocalPointsChecked.CenterPtY = 0.5!
        Me.btn_Adv_Raw_Import.FocalPointsChecked.FocusPtX = 0.0!
        Me.btn_Adv_Raw_Import.FocalPointsChecked.FocusPtY = 0.0!
        DesignerRectTracker14.IsActive = False
        DesignerRectTracker14.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker14.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_Raw_Import.FocusPtTracker = DesignerRectTracker14
        Me.btn_Adv_Raw_Import.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Adv_Raw_Import.ForeColorChecked = System.Drawing.Color.Black
        Me.btn_Adv_Raw_Import.Image = Nothing
        Me.btn_Adv_Raw_Import.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_Raw_Import.ImageIndex = 0
        Me.btn_Adv_Raw_Import.ImageSize = New System.Drawing.Size(16, 16)
        Me.btn_Adv_Raw_Import.Location = New System.Drawing.Point(19, 98)
        Me.btn_Adv_Raw_Import.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Adv_Raw_Import.Name = "btn_Adv_Raw_Import"
        Me.btn_Adv_Raw_Import.Shape = CustomControlsLib.MyButton.eShape.Rectangle
        Me.btn_Adv_Raw_Import.SideImage = Nothing
        Me.btn_Adv_Raw_Import.SideImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_Raw_Import.SideImageSize = New System.Drawing.Size(32, 32)
        Me.btn_Adv_Raw_Import.Size = New System.Drawing.Size(145, 18)
        Me.btn_Adv_Raw_Import.TabIndex = 182
        Me.btn_Adv_Raw_Import.Text = "Raw Import"
        Me.btn_Adv_Raw_Import.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_Raw_Import.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Adv_Raw_Import.TextMargin = New System.Windows.Forms.Padding(0)
        Me.btn_Adv_Raw_Import.TextShadow = System.Drawing.Color.Transparent
        Me.btn_Adv_Raw_Import.TextShadowChecked = System.Drawing.Color.Empty
        '
        'btn_Adv_FWHMSetBase
        '
        Me.btn_Adv_FWHMSetBase.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_FWHMSetBase.CenterPtTracker = DesignerRectTracker1
        Me.btn_Adv_FWHMSetBase.CheckButton = True
        Me.btn_Adv_FWHMSetBase.Checked = True
        BlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))}
        BlendItems2.iPoint = New Single() {0.0!, 0.5017921!, 1.0!}
        Me.btn_Adv_FWHMSetBase.ColorFillBlend = BlendItems2
        BlendItems3.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))}
        BlendItems3.iPoint = New Single() {0.0!, 0.3309608!, 1.0!}
        Me.btn_Adv_FWHMSetBase.ColorFillBlendChecked = BlendItems3
        Me.btn_Adv_FWHMSetBase.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.btn_Adv_FWHMSetBase.ColorFillSolidChecked = System.Drawing.SystemColors.Control
        Me.btn_Adv_FWHMSetBase.Corners.All = CType(6, Short)
        Me.btn_Adv_FWHMSetBase.Corners.LowerLeft = CType(6, Short)
        Me.btn_Adv_FWHMSetBase.Corners.LowerRight = CType(6, Short)
        Me.btn_Adv_FWHMSetBase.Corners.UpperLeft = CType(6, Short)
        Me.btn_Adv_FWHMSetBase.Corners.UpperRight = CType(6, Short)
        Me.btn_Adv_FWHMSetBase.DimFactorGray = -10
        Me.btn_Adv_FWHMSetBase.DimFactorOver = 30
        Me.btn_Adv_FWHMSetBase.FillType = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_FWHMSetBase.FillTypeChecked = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_FWHMSetBase.FocalPoints.CenterPtX = 0.0!
        Me.btn_Adv_FWHMSetBase.FocalPoints.CenterPtY = 0.4074074!
        Me.btn_Adv_FWHMSetBase.FocalPoints.FocusPtX = 0.0!
        Me.btn_Adv_FWHMSetBase.FocalPoints.FocusPtY = 0.0!
        Me.btn_Adv_FWHMSetBase.FocalPointsChecked.CenterPtX = 0.5045872!
        Me.btn_Adv_FWHMSetBase.FocalPointsChecked.CenterPtY = 0.5!
        Me.btn_Adv_FWHMSetBase.FocalPointsChecked.FocusPtX = 0.0!
        Me.btn_Adv_FWHMSetBase.FocalPointsChecked.FocusPtY = 0.0!
        DesignerRectTracker2.IsActive = True
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_FWHMSetBase.FocusPtTracker = DesignerRectTracker2
        Me.btn_Adv_FWHMSetBase.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Adv_FWHMSetBase.ForeColorChecked = System.Drawing.Color.Black
        Me.btn_Adv_FWHMSetBase.Image = Nothing
        Me.btn_Adv_FWHMSetBase.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_FWHMSetBase.ImageIndex = 0
        Me.btn_Adv_FWHMSetBase.ImageSize = New System.Drawing.Size(16, 16)
        Me.btn_Adv_FWHMSetBase.Location = New System.Drawing.Point(19, 72)
        Me.btn_Adv_FWHMSetBase.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Adv_FWHMSetBase.Name = "btn_Adv_FWHMSetBase"
        Me.btn_Adv_FWHMSetBase.Shape = CustomControlsLib.MyButton.eShape.Rectangle
        Me.btn_Adv_FWHMSetBase.SideImage = Nothing
        Me.btn_Adv_FWHMSetBase.SideImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_FWHMSetBase.SideImageSize = New System.Drawing.Size(32, 32)
        Me.btn_Adv_FWHMSetBase.Size = New System.Drawing.Size(145, 18)
        Me.btn_Adv_FWHMSetBase.TabIndex = 181
        Me.btn_Adv_FWHMSetBase.Text = "FWHM Set Base"
        Me.btn_Adv_FWHMSetBase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_FWHMSetBase.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Adv_FWHMSetBase.TextMargin = New System.Windows.Forms.Padding(0)
        Me.btn_Adv_FWHMSetBase.TextShadow = System.Drawing.Color.Transparent
        Me.btn_Adv_FWHMSetBase.TextShadowChecked = System.Drawing.Color.Empty
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.btn_Adv_ShowBG)
        Me.GroupBox1.Controls.Add(Me.btn_Adv_ShowCurrent)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(329, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(174, 68)
        Me.GroupBox1.TabIndex = 178
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "When [Use BKG] is checked"
        '
        'btn_Adv_ShowBG
        '
        Me.btn_Adv_ShowBG.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_ShowBG.CenterPtTracker = DesignerRectTracker3
        Me.btn_Adv_ShowBG.CheckButton = True
        Me.btn_Adv_ShowBG.Checked = True
        BlendItems14.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))}
        BlendItems14.iPoint = New Single() {0.0!, 0.5017921!, 1.0!}
        Me.btn_Adv_ShowBG.ColorFillBlend = BlendItems14
        BlendItems15.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))}
        BlendItems15.iPoint = New Single() {0.0!, 0.3309608!, 1.0!}
        Me.btn_Adv_ShowBG.ColorFillBlendChecked = BlendItems15
        Me.btn_Adv_ShowBG.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.btn_Adv_ShowBG.ColorFillSolidChecked = System.Drawing.SystemColors.Control
        Me.btn_Adv_ShowBG.Corners.All = CType(6, Short)
        Me.btn_Adv_ShowBG.Corners.LowerLeft = CType(6, Short)
        Me.btn_Adv_ShowBG.Corners.LowerRight = CType(6, Short)
        Me.btn_Adv_ShowBG.Corners.UpperLeft = CType(6, Short)
        Me.btn_Adv_ShowBG.Corners.UpperRight = CType(6, Short)
        Me.btn_Adv_ShowBG.DimFactorGray = -10
        Me.btn_Adv_ShowBG.DimFactorOver = 30
        Me.btn_Adv_ShowBG.FillType = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_ShowBG.FillTypeChecked = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_ShowBG.FocalPoints.CenterPtX = 0.0!
        Me.btn_Adv_ShowBG.FocalPoints.CenterPtY = 0.4074074!
        Me.btn_Adv_ShowBG.FocalPoints.FocusPtX = 0.0!
        Me.btn_Adv_ShowBG.FocalPoints.FocusPtY = 0.0!
        Me.btn_Adv_ShowBG.FocalPointsChecked.CenterPtX = 0.5045872!
        Me.btn_Adv_ShowBG.FocalPointsChecked.CenterPtY = 0.5!
        Me.btn_Adv_ShowBG.FocalPointsChecked.FocusPtX = 0.0!
        Me.btn_Adv_ShowBG.FocalPointsChecked.FocusPtY = 0.0!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_ShowBG.FocusPtTracker = DesignerRectTracker4
        Me.btn_Adv_ShowBG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Adv_ShowBG.ForeColorChecked = System.Drawing.Color.Black
        Me.btn_Adv_ShowBG.Image = Nothing
        Me.btn_Adv_ShowBG.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_ShowBG.ImageIndex = 0
        Me.btn_Adv_ShowBG.ImageSize = New System.Drawing.Size(16, 16)
        Me.btn_Adv_ShowBG.Location = New System.Drawing.Point(17, 41)
        Me.btn_Adv_ShowBG.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Adv_ShowBG.Name = "btn_Adv_ShowBG"
        Me.btn_Adv_ShowBG.Shape = CustomControlsLib.MyButton.eShape.Rectangle
        Me.btn_Adv_ShowBG.SideImage = Nothing
        Me.btn_Adv_ShowBG.SideImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_ShowBG.SideImageSize = New System.Drawing.Size(32, 32)
        Me.btn_Adv_ShowBG.Size = New System.Drawing.Size(145, 18)
        Me.btn_Adv_ShowBG.TabIndex = 177
        Me.btn_Adv_ShowBG.Text = "Show BG"
        Me.btn_Adv_ShowBG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_ShowBG.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Adv_ShowBG.TextMargin = New System.Windows.Forms.Padding(0)
        Me.btn_Adv_ShowBG.TextShadow = System.Drawing.Color.Transparent
        Me.btn_Adv_ShowBG.TextShadowChecked = System.Drawing.Color.Empty
        '
        'btn_Adv_ShowCurrent
        '
        Me.btn_Adv_ShowCurrent.BorderColor = System.Drawing.Color.Gray
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_ShowCurrent.CenterPtTracker = DesignerRectTracker5
        Me.btn_Adv_ShowCurrent.CheckButton = True
        Me.btn_Adv_ShowCurrent.Checked = True
        BlendItems16.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))}
        BlendItems16.iPoint = New Single() {0.0!, 0.5017921!, 1.0!}
        Me.btn_Adv_ShowCurrent.ColorFillBlend = BlendItems16
        BlendItems17.iColor = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))}
        BlendItems17.iPoint = New Single() {0.0!, 0.3309608!, 1.0!}
        Me.btn_Adv_ShowCurrent.ColorFillBlendChecked = BlendItems17
        Me.btn_Adv_ShowCurrent.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.btn_Adv_ShowCurrent.ColorFillSolidChecked = System.Drawing.SystemColors.Control
        Me.btn_Adv_ShowCurrent.Corners.All = CType(6, Short)
        Me.btn_Adv_ShowCurrent.Corners.LowerLeft = CType(6, Short)
        Me.btn_Adv_ShowCurrent.Corners.LowerRight = CType(6, Short)
        Me.btn_Adv_ShowCurrent.Corners.UpperLeft = CType(6, Short)
        Me.btn_Adv_ShowCurrent.Corners.UpperRight = CType(6, Short)
        Me.btn_Adv_ShowCurrent.DimFactorGray = -10
        Me.btn_Adv_ShowCurrent.DimFactorOver = 30
        Me.btn_Adv_ShowCurrent.FillType = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_ShowCurrent.FillTypeChecked = CustomControlsLib.MyButton.eFillType.LinearVertical
        Me.btn_Adv_ShowCurrent.FocalPoints.CenterPtX = 0.0!
        Me.btn_Adv_ShowCurrent.FocalPoints.CenterPtY = 0.4074074!
        Me.btn_Adv_ShowCurrent.FocalPoints.FocusPtX = 0.0!
        Me.btn_Adv_ShowCurrent.FocalPoints.FocusPtY = 0.0!
        Me.btn_Adv_ShowCurrent.FocalPointsChecked.CenterPtX = 0.5045872!
        Me.btn_Adv_ShowCurrent.FocalPointsChecked.CenterPtY = 0.5!
        Me.btn_Adv_ShowCurrent.FocalPointsChecked.FocusPtX = 0.0!
        Me.btn_Adv_ShowCurrent.FocalPointsChecked.FocusPtY = 0.0!
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btn_Adv_ShowCurrent.FocusPtTracker = DesignerRectTracker6
        Me.btn_Adv_ShowCurrent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Adv_ShowCurrent.ForeColorChecked = System.Drawing.Color.Black
        Me.btn_Adv_ShowCurrent.Image = Nothing
        Me.btn_Adv_ShowCurrent.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_ShowCurrent.ImageIndex = 0
        Me.btn_Adv_ShowCurrent.ImageSize = New System.Drawing.Size(16, 16)
        Me.btn_Adv_ShowCurrent.Location = New System.Drawing.Point(17, 17)
        Me.btn_Adv_ShowCurrent.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Adv_ShowCurrent.Name = "btn_Adv_ShowCurrent"
        Me.btn_Adv_ShowCurrent.Shape = CustomControlsLib.MyButton.eShape.Rectangle
        Me.btn_Adv_ShowCurrent.SideImage = Nothing
        Me.btn_Adv_ShowCurrent.SideImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_ShowCurrent.SideImageSize = New System.Drawing.Size(32, 32)
        Me.btn_Adv_ShowCurrent.Size = New System.Drawing.Size(145, 18)
        Me.btn_Adv_ShowCurrent.TabIndex = 176
        Me.btn_Adv_ShowCurrent.Text = "Show current spe"
        Me.btn_Adv_ShowCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Adv_ShowCurrent.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Adv_ShowCurrent.TextMargin = New System.Windows.Forms.Padding(0)
        Me.btn_Adv_ShowCurrent.TextShadow = System.Drawing.Color.Transparent
        Me.btn_Adv_ShowCurrent.TextShadowChecked = System.Drawing.Color.Empty
        '
        'lbl_BS_Info
        '
        Me.lbl_BS_Info.AutoSize = True
        Me.lbl_BS_Info.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_BS_Info.Location = New System.Drawing.Point(67, 109)
        Me.lbl_BS_Info.Name = "lbl_BS_Info"
        Me.lbl_BS_Info.Size = New System.Drawing.Size(0, 13)
        Me.lbl_BS_Info.TabIndex = 27
        '
        'txt_Adv_INI
        '
        Me.txt_Adv_INI.ArrowsIncrement = 0
        Me.txt_Adv_INI.BackColor_Over = System.Drawing.SystemColors.Window
        Me.txt_Adv_INI.Increment = 0
        Me.txt_Adv_INI.Location = New System.Drawing.Point(19, 204)
        Me.txt_Adv_INI.MaxValue = 4
        Me.txt_Adv_INI.MinValue = 0
        Me.txt_Adv_INI.Name = "txt_Adv_INI"
        Me.txt_Adv_INI.NumericValue = 0
        Me.txt_Adv_INI.RectangleColor = System.Drawing.Color.Transparent
        Me.txt_Adv_INI.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.None
        Me.txt_Adv_INI.RoundingStep = 0
        Me.txt_Adv_INI.ShadowColor = System.Drawing.Color.Transparent
        Me.txt_Adv_INI.Size = New System.Drawing.Size(145, 20)
        Me.txt_Adv_INI.TabIndex = 190
        Me.txt_Adv_INI.Text = "Ref1_Color=140,80,0"
        Me.txt_Adv_INI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_Adv_ExtraFolder
        '
        Me.btn_Adv_ExtraFolder.ForeColor = System.Drawing.Color.Navy
        Me.btn_Adv_ExtraFolder.Location = New System.Drawing.Point(193, 271)
        Me.btn_Adv_ExtraFolder.Name = "btn_Adv_ExtraFolder"
        Me.btn_Adv_ExtraFolder.Size = New System.Drawing.Size(119, 19)
        Me.btn_Adv_ExtraFolder.TabIndex = 180
        Me.btn_Adv_ExtraFolder.Text = "Extra Folder"
        Me.btn_Adv_ExtraFolder.UseVisualStyleBackColor = True
        '
        'btn_Adv_DocsFolder
        '
        Me.btn_Adv_DocsFolder.ForeColor = System.Drawing.Color.Navy
        Me.btn_Adv_DocsFolder.Location = New System.Drawing.Point(193, 296)
        Me.btn_Adv_DocsFolder.Name = "btn_Adv_DocsFolder"
        Me.btn_Adv_DocsFolder.Size = New System.Drawing.Size(119, 19)
        Me.btn_Adv_DocsFolder.TabIndex = 181
        Me.btn_Adv_DocsFolder.Text = "Docs Folder"
        Me.btn_Adv_DocsFolder.UseVisualStyleBackColor = True
        '
        'Form_Adv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 354)
        Me.Controls.Add(Me.Group_BS_Details)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Adv"
        Me.Text = "Advanced options"
        CType(Me.tk_EqMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_BS_Details.ResumeLayout(False)
        Me.Group_BS_Details.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyTextBox1 As CustomControlsLib.MyTextBox
    Friend WithEvents tk_EqMaster As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents MyTextBox2 As CustomControlsLib.MyTextBox
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents MyTextBox3 As CustomControlsLib.MyTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Group_BS_Details As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_BS_Info As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Adv_ShowBG As CustomControlsLib.MyButton
    Friend WithEvents btn_Adv_ShowCurrent As CustomControlsLib.MyButton
    Friend WithEvents btn_Adv_FWHMSetBase As CustomControlsLib.MyButton
    Friend WithEvents btn_Adv_Debug As CustomControlsLib.MyButton
    Friend WithEvents btn_Adv_UsemSpectrum As CustomControlsLib.MyButton
    Friend WithEvents btn_Adv_Raw_Import As CustomControlsLib.MyButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Adv_FineDivision As CustomControlsLib.MyTextBox
    Friend WithEvents lbl_Adv_FineDivision As System.Windows.Forms.Label
    Friend WithEvents lbl_Adv_BGWidth As System.Windows.Forms.Label
    Friend WithEvents txt_Adv_BGWidth As CustomControlsLib.MyTextBox
    Friend WithEvents lbl__Adv_BGColor As System.Windows.Forms.Label
    Friend WithEvents txt_Adv_BG_Color As CustomControlsLib.MyTextBox
    Friend WithEvents txt_Adv_INI As CustomControlsLib.MyTextBox
    Friend WithEvents btn_Adv_DocsFolder As System.Windows.Forms.Button
    Friend WithEvents btn_Adv_ExtraFolder As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

End Class
