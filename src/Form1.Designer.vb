Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picMain As System.Windows.Forms.PictureBox
    Friend WithEvents lblQone As System.Windows.Forms.Label
    Friend WithEvents lblQtwo As System.Windows.Forms.Label
    Friend WithEvents lblQthree As System.Windows.Forms.Label
    Friend WithEvents lblQfour As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radQone4 As System.Windows.Forms.RadioButton
    Friend WithEvents radQone3 As System.Windows.Forms.RadioButton
    Friend WithEvents radQone2 As System.Windows.Forms.RadioButton
    Friend WithEvents radQone1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents radQtwo4 As System.Windows.Forms.RadioButton
    Friend WithEvents radQtwo3 As System.Windows.Forms.RadioButton
    Friend WithEvents radQtwo2 As System.Windows.Forms.RadioButton
    Friend WithEvents radQtwo1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents radQthree4 As System.Windows.Forms.RadioButton
    Friend WithEvents radQthree3 As System.Windows.Forms.RadioButton
    Friend WithEvents radQthree2 As System.Windows.Forms.RadioButton
    Friend WithEvents radQthree1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents radQfour4 As System.Windows.Forms.RadioButton
    Friend WithEvents radQfour3 As System.Windows.Forms.RadioButton
    Friend WithEvents radQfour2 As System.Windows.Forms.RadioButton
    Friend WithEvents radQfour1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtUserInput As System.Windows.Forms.TextBox
    Friend WithEvents txtReport As System.Windows.Forms.RichTextBox
    Friend WithEvents btnCompleteTraining As System.Windows.Forms.Button
    Friend WithEvents btnEnvironmentTraining As System.Windows.Forms.Button
    Friend WithEvents btnFurnitureTraining As System.Windows.Forms.Button
    Friend WithEvents btnComputerTraining As System.Windows.Forms.Button
    Friend WithEvents btnHabitsTraining As System.Windows.Forms.Button
    Friend WithEvents btnSubmitRecord As System.Windows.Forms.Button
    Friend WithEvents btnReturnMainMenu As System.Windows.Forms.Button
    Friend WithEvents btnExitNoSubmit As System.Windows.Forms.Button
    Friend WithEvents lblIntro As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblEmployeeID As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeID As System.Windows.Forms.TextBox
    Friend WithEvents btnReportSave As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblTrainingMenu As System.Windows.Forms.Label
    Friend WithEvents btnResetPage As System.Windows.Forms.Button
    Friend WithEvents lblHeading As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lblTitle = New System.Windows.Forms.Label
        Me.picMain = New System.Windows.Forms.PictureBox
        Me.lblQone = New System.Windows.Forms.Label
        Me.txtUserInput = New System.Windows.Forms.TextBox
        Me.lblQtwo = New System.Windows.Forms.Label
        Me.lblQthree = New System.Windows.Forms.Label
        Me.lblQfour = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.btnSubmitRecord = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.radQone4 = New System.Windows.Forms.RadioButton
        Me.radQone3 = New System.Windows.Forms.RadioButton
        Me.radQone2 = New System.Windows.Forms.RadioButton
        Me.radQone1 = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.radQtwo4 = New System.Windows.Forms.RadioButton
        Me.radQtwo3 = New System.Windows.Forms.RadioButton
        Me.radQtwo2 = New System.Windows.Forms.RadioButton
        Me.radQtwo1 = New System.Windows.Forms.RadioButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.radQthree4 = New System.Windows.Forms.RadioButton
        Me.radQthree3 = New System.Windows.Forms.RadioButton
        Me.radQthree2 = New System.Windows.Forms.RadioButton
        Me.radQthree1 = New System.Windows.Forms.RadioButton
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.radQfour4 = New System.Windows.Forms.RadioButton
        Me.radQfour3 = New System.Windows.Forms.RadioButton
        Me.radQfour2 = New System.Windows.Forms.RadioButton
        Me.radQfour1 = New System.Windows.Forms.RadioButton
        Me.txtReport = New System.Windows.Forms.RichTextBox
        Me.btnCompleteTraining = New System.Windows.Forms.Button
        Me.btnEnvironmentTraining = New System.Windows.Forms.Button
        Me.btnFurnitureTraining = New System.Windows.Forms.Button
        Me.btnComputerTraining = New System.Windows.Forms.Button
        Me.btnHabitsTraining = New System.Windows.Forms.Button
        Me.btnReturnMainMenu = New System.Windows.Forms.Button
        Me.btnExitNoSubmit = New System.Windows.Forms.Button
        Me.lblIntro = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lblEmployeeID = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.txtEmployeeID = New System.Windows.Forms.TextBox
        Me.btnReportSave = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.lblTrainingMenu = New System.Windows.Forms.Label
        Me.btnResetPage = New System.Windows.Forms.Button
        Me.lblHeading = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblTitle, "lblTitle")
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.lblTitle.Name = "lblTitle"
        '
        'picMain
        '
        Me.picMain.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.picMain, "picMain")
        Me.picMain.Name = "picMain"
        Me.picMain.TabStop = False
        '
        'lblQone
        '
        Me.lblQone.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblQone, "lblQone")
        Me.lblQone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lblQone.Name = "lblQone"
        '
        'txtUserInput
        '
        Me.txtUserInput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUserInput, "txtUserInput")
        Me.txtUserInput.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtUserInput.Name = "txtUserInput"
        Me.txtUserInput.TabStop = False
        '
        'lblQtwo
        '
        Me.lblQtwo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblQtwo, "lblQtwo")
        Me.lblQtwo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lblQtwo.Name = "lblQtwo"
        '
        'lblQthree
        '
        Me.lblQthree.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblQthree, "lblQthree")
        Me.lblQthree.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lblQthree.Name = "lblQthree"
        '
        'lblQfour
        '
        Me.lblQfour.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblQfour, "lblQfour")
        Me.lblQfour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lblQfour.Name = "lblQfour"
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.picLogo, "picLogo")
        Me.picLogo.Name = "picLogo"
        Me.picLogo.TabStop = False
        '
        'btnSubmitRecord
        '
        Me.btnSubmitRecord.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.btnSubmitRecord.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnSubmitRecord, "btnSubmitRecord")
        Me.btnSubmitRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnSubmitRecord.Name = "btnSubmitRecord"
        Me.btnSubmitRecord.TabStop = False
        Me.btnSubmitRecord.Tag = ""
        Me.ToolTip1.SetToolTip(Me.btnSubmitRecord, resources.GetString("btnSubmitRecord.ToolTip"))
        Me.btnSubmitRecord.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.radQone4)
        Me.Panel1.Controls.Add(Me.radQone3)
        Me.Panel1.Controls.Add(Me.radQone2)
        Me.Panel1.Controls.Add(Me.radQone1)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlLight
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'radQone4
        '
        resources.ApplyResources(Me.radQone4, "radQone4")
        Me.radQone4.BackColor = System.Drawing.Color.LightGray
        Me.radQone4.FlatAppearance.BorderSize = 0
        Me.radQone4.ForeColor = System.Drawing.Color.White
        Me.radQone4.Name = "radQone4"
        Me.radQone4.TabStop = True
        Me.radQone4.UseVisualStyleBackColor = False
        '
        'radQone3
        '
        resources.ApplyResources(Me.radQone3, "radQone3")
        Me.radQone3.BackColor = System.Drawing.Color.LightGray
        Me.radQone3.FlatAppearance.BorderSize = 0
        Me.radQone3.ForeColor = System.Drawing.Color.White
        Me.radQone3.Name = "radQone3"
        Me.radQone3.TabStop = True
        Me.radQone3.UseVisualStyleBackColor = False
        '
        'radQone2
        '
        resources.ApplyResources(Me.radQone2, "radQone2")
        Me.radQone2.BackColor = System.Drawing.Color.LightGray
        Me.radQone2.FlatAppearance.BorderSize = 0
        Me.radQone2.ForeColor = System.Drawing.Color.White
        Me.radQone2.Name = "radQone2"
        Me.radQone2.TabStop = True
        Me.radQone2.UseVisualStyleBackColor = False
        '
        'radQone1
        '
        resources.ApplyResources(Me.radQone1, "radQone1")
        Me.radQone1.BackColor = System.Drawing.Color.LightGray
        Me.radQone1.FlatAppearance.BorderSize = 0
        Me.radQone1.ForeColor = System.Drawing.Color.White
        Me.radQone1.Name = "radQone1"
        Me.radQone1.TabStop = True
        Me.radQone1.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.radQtwo4)
        Me.Panel2.Controls.Add(Me.radQtwo3)
        Me.Panel2.Controls.Add(Me.radQtwo2)
        Me.Panel2.Controls.Add(Me.radQtwo1)
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ControlLight
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'radQtwo4
        '
        resources.ApplyResources(Me.radQtwo4, "radQtwo4")
        Me.radQtwo4.BackColor = System.Drawing.Color.LightGray
        Me.radQtwo4.FlatAppearance.BorderSize = 0
        Me.radQtwo4.ForeColor = System.Drawing.Color.White
        Me.radQtwo4.Name = "radQtwo4"
        Me.radQtwo4.TabStop = True
        Me.radQtwo4.UseVisualStyleBackColor = False
        '
        'radQtwo3
        '
        resources.ApplyResources(Me.radQtwo3, "radQtwo3")
        Me.radQtwo3.BackColor = System.Drawing.Color.LightGray
        Me.radQtwo3.FlatAppearance.BorderSize = 0
        Me.radQtwo3.ForeColor = System.Drawing.Color.White
        Me.radQtwo3.Name = "radQtwo3"
        Me.radQtwo3.TabStop = True
        Me.radQtwo3.UseVisualStyleBackColor = False
        '
        'radQtwo2
        '
        resources.ApplyResources(Me.radQtwo2, "radQtwo2")
        Me.radQtwo2.BackColor = System.Drawing.Color.LightGray
        Me.radQtwo2.FlatAppearance.BorderSize = 0
        Me.radQtwo2.ForeColor = System.Drawing.Color.White
        Me.radQtwo2.Name = "radQtwo2"
        Me.radQtwo2.TabStop = True
        Me.radQtwo2.UseVisualStyleBackColor = False
        '
        'radQtwo1
        '
        resources.ApplyResources(Me.radQtwo1, "radQtwo1")
        Me.radQtwo1.BackColor = System.Drawing.Color.LightGray
        Me.radQtwo1.FlatAppearance.BorderSize = 0
        Me.radQtwo1.ForeColor = System.Drawing.Color.White
        Me.radQtwo1.Name = "radQtwo1"
        Me.radQtwo1.TabStop = True
        Me.radQtwo1.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.radQthree4)
        Me.Panel3.Controls.Add(Me.radQthree3)
        Me.Panel3.Controls.Add(Me.radQthree2)
        Me.Panel3.Controls.Add(Me.radQthree1)
        Me.Panel3.ForeColor = System.Drawing.SystemColors.ControlLight
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'radQthree4
        '
        resources.ApplyResources(Me.radQthree4, "radQthree4")
        Me.radQthree4.BackColor = System.Drawing.Color.LightGray
        Me.radQthree4.FlatAppearance.BorderSize = 0
        Me.radQthree4.ForeColor = System.Drawing.Color.White
        Me.radQthree4.Name = "radQthree4"
        Me.radQthree4.TabStop = True
        Me.radQthree4.UseVisualStyleBackColor = False
        '
        'radQthree3
        '
        resources.ApplyResources(Me.radQthree3, "radQthree3")
        Me.radQthree3.BackColor = System.Drawing.Color.LightGray
        Me.radQthree3.FlatAppearance.BorderSize = 0
        Me.radQthree3.ForeColor = System.Drawing.Color.White
        Me.radQthree3.Name = "radQthree3"
        Me.radQthree3.TabStop = True
        Me.radQthree3.UseVisualStyleBackColor = False
        '
        'radQthree2
        '
        resources.ApplyResources(Me.radQthree2, "radQthree2")
        Me.radQthree2.BackColor = System.Drawing.Color.LightGray
        Me.radQthree2.FlatAppearance.BorderSize = 0
        Me.radQthree2.ForeColor = System.Drawing.Color.White
        Me.radQthree2.Name = "radQthree2"
        Me.radQthree2.TabStop = True
        Me.radQthree2.UseVisualStyleBackColor = False
        '
        'radQthree1
        '
        resources.ApplyResources(Me.radQthree1, "radQthree1")
        Me.radQthree1.BackColor = System.Drawing.Color.LightGray
        Me.radQthree1.FlatAppearance.BorderSize = 0
        Me.radQthree1.ForeColor = System.Drawing.Color.White
        Me.radQthree1.Name = "radQthree1"
        Me.radQthree1.TabStop = True
        Me.radQthree1.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.radQfour4)
        Me.Panel4.Controls.Add(Me.radQfour3)
        Me.Panel4.Controls.Add(Me.radQfour2)
        Me.Panel4.Controls.Add(Me.radQfour1)
        Me.Panel4.ForeColor = System.Drawing.SystemColors.ControlLight
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'radQfour4
        '
        resources.ApplyResources(Me.radQfour4, "radQfour4")
        Me.radQfour4.BackColor = System.Drawing.Color.LightGray
        Me.radQfour4.FlatAppearance.BorderSize = 0
        Me.radQfour4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.radQfour4.Name = "radQfour4"
        Me.radQfour4.TabStop = True
        Me.radQfour4.UseVisualStyleBackColor = False
        '
        'radQfour3
        '
        resources.ApplyResources(Me.radQfour3, "radQfour3")
        Me.radQfour3.BackColor = System.Drawing.Color.LightGray
        Me.radQfour3.FlatAppearance.BorderSize = 0
        Me.radQfour3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.radQfour3.Name = "radQfour3"
        Me.radQfour3.TabStop = True
        Me.radQfour3.UseVisualStyleBackColor = False
        '
        'radQfour2
        '
        resources.ApplyResources(Me.radQfour2, "radQfour2")
        Me.radQfour2.BackColor = System.Drawing.Color.LightGray
        Me.radQfour2.FlatAppearance.BorderSize = 0
        Me.radQfour2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.radQfour2.Name = "radQfour2"
        Me.radQfour2.TabStop = True
        Me.radQfour2.UseVisualStyleBackColor = False
        '
        'radQfour1
        '
        resources.ApplyResources(Me.radQfour1, "radQfour1")
        Me.radQfour1.BackColor = System.Drawing.Color.LightGray
        Me.radQfour1.FlatAppearance.BorderSize = 0
        Me.radQfour1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.radQfour1.Name = "radQfour1"
        Me.radQfour1.TabStop = True
        Me.radQfour1.UseVisualStyleBackColor = False
        '
        'txtReport
        '
        Me.txtReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        resources.ApplyResources(Me.txtReport, "txtReport")
        Me.txtReport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtReport.Name = "txtReport"
        Me.txtReport.TabStop = False
        '
        'btnCompleteTraining
        '
        Me.btnCompleteTraining.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.btnCompleteTraining.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnCompleteTraining, "btnCompleteTraining")
        Me.btnCompleteTraining.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnCompleteTraining.Name = "btnCompleteTraining"
        Me.ToolTip1.SetToolTip(Me.btnCompleteTraining, resources.GetString("btnCompleteTraining.ToolTip"))
        Me.btnCompleteTraining.UseVisualStyleBackColor = False
        '
        'btnEnvironmentTraining
        '
        Me.btnEnvironmentTraining.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(6, Byte), Integer))
        Me.btnEnvironmentTraining.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnEnvironmentTraining, "btnEnvironmentTraining")
        Me.btnEnvironmentTraining.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnEnvironmentTraining.Name = "btnEnvironmentTraining"
        Me.ToolTip1.SetToolTip(Me.btnEnvironmentTraining, resources.GetString("btnEnvironmentTraining.ToolTip"))
        Me.btnEnvironmentTraining.UseVisualStyleBackColor = False
        '
        'btnFurnitureTraining
        '
        Me.btnFurnitureTraining.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(6, Byte), Integer))
        Me.btnFurnitureTraining.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnFurnitureTraining, "btnFurnitureTraining")
        Me.btnFurnitureTraining.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnFurnitureTraining.Name = "btnFurnitureTraining"
        Me.ToolTip1.SetToolTip(Me.btnFurnitureTraining, resources.GetString("btnFurnitureTraining.ToolTip"))
        Me.btnFurnitureTraining.UseVisualStyleBackColor = False
        '
        'btnComputerTraining
        '
        Me.btnComputerTraining.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(6, Byte), Integer))
        Me.btnComputerTraining.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnComputerTraining, "btnComputerTraining")
        Me.btnComputerTraining.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnComputerTraining.Name = "btnComputerTraining"
        Me.ToolTip1.SetToolTip(Me.btnComputerTraining, resources.GetString("btnComputerTraining.ToolTip"))
        Me.btnComputerTraining.UseVisualStyleBackColor = False
        '
        'btnHabitsTraining
        '
        Me.btnHabitsTraining.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(6, Byte), Integer))
        Me.btnHabitsTraining.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnHabitsTraining, "btnHabitsTraining")
        Me.btnHabitsTraining.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnHabitsTraining.Name = "btnHabitsTraining"
        Me.ToolTip1.SetToolTip(Me.btnHabitsTraining, resources.GetString("btnHabitsTraining.ToolTip"))
        Me.btnHabitsTraining.UseVisualStyleBackColor = False
        '
        'btnReturnMainMenu
        '
        Me.btnReturnMainMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.btnReturnMainMenu.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnReturnMainMenu, "btnReturnMainMenu")
        Me.btnReturnMainMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnReturnMainMenu.Name = "btnReturnMainMenu"
        Me.btnReturnMainMenu.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnReturnMainMenu, resources.GetString("btnReturnMainMenu.ToolTip"))
        Me.btnReturnMainMenu.UseVisualStyleBackColor = False
        '
        'btnExitNoSubmit
        '
        Me.btnExitNoSubmit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.btnExitNoSubmit.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnExitNoSubmit, "btnExitNoSubmit")
        Me.btnExitNoSubmit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnExitNoSubmit.Name = "btnExitNoSubmit"
        Me.btnExitNoSubmit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnExitNoSubmit, resources.GetString("btnExitNoSubmit.ToolTip"))
        Me.btnExitNoSubmit.UseVisualStyleBackColor = False
        '
        'lblIntro
        '
        Me.lblIntro.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblIntro, "lblIntro")
        Me.lblIntro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lblIntro.Name = "lblIntro"
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtName.Name = "txtName"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblName, "lblName")
        Me.lblName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lblName.Name = "lblName"
        '
        'lblLocation
        '
        Me.lblLocation.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblLocation, "lblLocation")
        Me.lblLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lblLocation.Name = "lblLocation"
        '
        'lblEmployeeID
        '
        Me.lblEmployeeID.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblEmployeeID, "lblEmployeeID")
        Me.lblEmployeeID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lblEmployeeID.Name = "lblEmployeeID"
        '
        'txtLocation
        '
        Me.txtLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtLocation, "txtLocation")
        Me.txtLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtLocation.Name = "txtLocation"
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEmployeeID, "txtEmployeeID")
        Me.txtEmployeeID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtEmployeeID.Name = "txtEmployeeID"
        '
        'btnReportSave
        '
        Me.btnReportSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.btnReportSave.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnReportSave, "btnReportSave")
        Me.btnReportSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnReportSave.Name = "btnReportSave"
        Me.btnReportSave.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnReportSave, resources.GetString("btnReportSave.ToolTip"))
        Me.btnReportSave.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.btnPrint.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnPrint, resources.GetString("btnPrint.ToolTip"))
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'lblTrainingMenu
        '
        Me.lblTrainingMenu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblTrainingMenu, "lblTrainingMenu")
        Me.lblTrainingMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.lblTrainingMenu.Name = "lblTrainingMenu"
        '
        'btnResetPage
        '
        Me.btnResetPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.btnResetPage.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnResetPage, "btnResetPage")
        Me.btnResetPage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnResetPage.Name = "btnResetPage"
        Me.btnResetPage.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnResetPage, resources.GetString("btnResetPage.ToolTip"))
        Me.btnResetPage.UseVisualStyleBackColor = False
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHeading, "lblHeading")
        Me.lblHeading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lblHeading.Name = "lblHeading"
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.LinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'LinkLabel2
        '
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.LinkColor = System.Drawing.Color.White
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabStop = True
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Controls.Add(Me.txtReport)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.btnCompleteTraining)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btnHabitsTraining)
        Me.Controls.Add(Me.btnComputerTraining)
        Me.Controls.Add(Me.btnFurnitureTraining)
        Me.Controls.Add(Me.btnEnvironmentTraining)
        Me.Controls.Add(Me.txtEmployeeID)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.lblEmployeeID)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.lblTrainingMenu)
        Me.Controls.Add(Me.btnReturnMainMenu)
        Me.Controls.Add(Me.btnSubmitRecord)
        Me.Controls.Add(Me.btnExitNoSubmit)
        Me.Controls.Add(Me.txtUserInput)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblQthree)
        Me.Controls.Add(Me.lblQtwo)
        Me.Controls.Add(Me.lblQone)
        Me.Controls.Add(Me.lblQfour)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnReportSave)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lblIntro)
        Me.Controls.Add(Me.picMain)
        Me.Controls.Add(Me.btnResetPage)
        Me.ForeColor = System.Drawing.Color.Gray
        Me.Name = "Form1"
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
