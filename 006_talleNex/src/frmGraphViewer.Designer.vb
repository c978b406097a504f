<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGraphViewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGraphViewer))
        Me.pnlCompFilter = New System.Windows.Forms.Panel
        Me.lbl_Company = New System.Windows.Forms.Label
        Me.ddl_Company = New talleNex.CustomComboBox
        Me.lbl_Master_2 = New System.Windows.Forms.Label
        Me.lbl_Maste_1 = New System.Windows.Forms.Label
        Me.ddl_Master_2 = New talleNex.CustomComboBox
        Me.ddl_Master_1 = New talleNex.CustomComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ddl_ChartType = New talleNex.CustomComboBox
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.btn_Refresh = New System.Windows.Forms.Button
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.ChartShow = New AxMSChart20Lib.AxMSChart
        Me.pnlCompFilter.SuspendLayout()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ChartShow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCompFilter
        '
        Me.pnlCompFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCompFilter.Controls.Add(Me.lbl_Company)
        Me.pnlCompFilter.Controls.Add(Me.ddl_Company)
        Me.pnlCompFilter.Controls.Add(Me.lbl_Master_2)
        Me.pnlCompFilter.Controls.Add(Me.lbl_Maste_1)
        Me.pnlCompFilter.Controls.Add(Me.ddl_Master_2)
        Me.pnlCompFilter.Controls.Add(Me.ddl_Master_1)
        Me.pnlCompFilter.Location = New System.Drawing.Point(6, 38)
        Me.pnlCompFilter.Name = "pnlCompFilter"
        Me.pnlCompFilter.Size = New System.Drawing.Size(713, 25)
        Me.pnlCompFilter.TabIndex = 5
        '
        'lbl_Company
        '
        Me.lbl_Company.AutoSize = True
        Me.lbl_Company.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Company.ForeColor = System.Drawing.Color.White
        Me.lbl_Company.Location = New System.Drawing.Point(4, 5)
        Me.lbl_Company.Name = "lbl_Company"
        Me.lbl_Company.Size = New System.Drawing.Size(61, 16)
        Me.lbl_Company.TabIndex = 20
        Me.lbl_Company.Text = "Company"
        '
        'ddl_Company
        '
        Me.ddl_Company.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Company.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Company.BindedControl = CType(resources.GetObject("ddl_Company.BindedControl"), talleNex.CustomComboBox.ControlloAssociato)
        Me.ddl_Company.BorderStyle = talleNex.CustomComboBox.TipiBordi.FlatXP
        Me.ddl_Company.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Company.ColumnNum = 1
        Me.ddl_Company.ColumnWidth = "121"
        Me.ddl_Company.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Company.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Company.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Company.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Company.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Company.DisplayMember = "Text"
        Me.ddl_Company.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Company.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Company.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Company.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Company.DropDownStyle = talleNex.CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Company.DropDownWidth = 141
        Me.ddl_Company.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Company.GridLineHorizontal = False
        Me.ddl_Company.GridLineVertical = False
        Me.ddl_Company.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Company.HighlightBorderOnMouseEvents = True
        Me.ddl_Company.LoadingType = talleNex.CustomComboBox.CaricamentoCombo.ArrayList
        Me.ddl_Company.Location = New System.Drawing.Point(67, 2)
        Me.ddl_Company.ManagingFastMouseMoving = True
        Me.ddl_Company.ManagingFastMouseMovingInterval = 30
        Me.ddl_Company.Name = "ddl_Company"
        Me.ddl_Company.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Company.SelectedItem = Nothing
        Me.ddl_Company.SelectedValue = Nothing
        Me.ddl_Company.Size = New System.Drawing.Size(160, 22)
        Me.ddl_Company.TabIndex = 19
        '
        'lbl_Master_2
        '
        Me.lbl_Master_2.AutoSize = True
        Me.lbl_Master_2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Master_2.ForeColor = System.Drawing.Color.White
        Me.lbl_Master_2.Location = New System.Drawing.Point(471, 4)
        Me.lbl_Master_2.Name = "lbl_Master_2"
        Me.lbl_Master_2.Size = New System.Drawing.Size(75, 16)
        Me.lbl_Master_2.TabIndex = 18
        Me.lbl_Master_2.Text = "Department"
        '
        'lbl_Maste_1
        '
        Me.lbl_Maste_1.AutoSize = True
        Me.lbl_Maste_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Maste_1.ForeColor = System.Drawing.Color.White
        Me.lbl_Maste_1.Location = New System.Drawing.Point(233, 6)
        Me.lbl_Maste_1.Name = "lbl_Maste_1"
        Me.lbl_Maste_1.Size = New System.Drawing.Size(55, 16)
        Me.lbl_Maste_1.TabIndex = 17
        Me.lbl_Maste_1.Text = "Location"
        '
        'ddl_Master_2
        '
        Me.ddl_Master_2.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Master_2.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Master_2.BindedControl = CType(resources.GetObject("ddl_Master_2.BindedControl"), talleNex.CustomComboBox.ControlloAssociato)
        Me.ddl_Master_2.BorderStyle = talleNex.CustomComboBox.TipiBordi.FlatXP
        Me.ddl_Master_2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Master_2.ColumnNum = 1
        Me.ddl_Master_2.ColumnWidth = "121"
        Me.ddl_Master_2.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Master_2.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Master_2.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Master_2.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_2.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Master_2.DisplayMember = "Text"
        Me.ddl_Master_2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Master_2.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Master_2.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Master_2.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Master_2.DropDownStyle = talleNex.CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Master_2.DropDownWidth = 141
        Me.ddl_Master_2.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Master_2.GridLineHorizontal = False
        Me.ddl_Master_2.GridLineVertical = False
        Me.ddl_Master_2.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Master_2.HighlightBorderOnMouseEvents = True
        Me.ddl_Master_2.LoadingType = talleNex.CustomComboBox.CaricamentoCombo.ArrayList
        Me.ddl_Master_2.Location = New System.Drawing.Point(546, 2)
        Me.ddl_Master_2.ManagingFastMouseMoving = True
        Me.ddl_Master_2.ManagingFastMouseMovingInterval = 30
        Me.ddl_Master_2.Name = "ddl_Master_2"
        Me.ddl_Master_2.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_2.SelectedItem = Nothing
        Me.ddl_Master_2.SelectedValue = Nothing
        Me.ddl_Master_2.Size = New System.Drawing.Size(159, 22)
        Me.ddl_Master_2.TabIndex = 16
        '
        'ddl_Master_1
        '
        Me.ddl_Master_1.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Master_1.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Master_1.BindedControl = CType(resources.GetObject("ddl_Master_1.BindedControl"), talleNex.CustomComboBox.ControlloAssociato)
        Me.ddl_Master_1.BorderStyle = talleNex.CustomComboBox.TipiBordi.FlatXP
        Me.ddl_Master_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Master_1.ColumnNum = 1
        Me.ddl_Master_1.ColumnWidth = "121"
        Me.ddl_Master_1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Master_1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Master_1.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Master_1.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_1.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Master_1.DisplayMember = "Text"
        Me.ddl_Master_1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Master_1.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Master_1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Master_1.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Master_1.DropDownStyle = talleNex.CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Master_1.DropDownWidth = 141
        Me.ddl_Master_1.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Master_1.GridLineHorizontal = False
        Me.ddl_Master_1.GridLineVertical = False
        Me.ddl_Master_1.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Master_1.HighlightBorderOnMouseEvents = True
        Me.ddl_Master_1.LoadingType = talleNex.CustomComboBox.CaricamentoCombo.ArrayList
        Me.ddl_Master_1.Location = New System.Drawing.Point(289, 2)
        Me.ddl_Master_1.ManagingFastMouseMoving = True
        Me.ddl_Master_1.ManagingFastMouseMovingInterval = 30
        Me.ddl_Master_1.Name = "ddl_Master_1"
        Me.ddl_Master_1.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_1.SelectedItem = Nothing
        Me.ddl_Master_1.SelectedValue = Nothing
        Me.ddl_Master_1.Size = New System.Drawing.Size(176, 22)
        Me.ddl_Master_1.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(723, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 16)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Chart Type"
        '
        'ddl_ChartType
        '
        Me.ddl_ChartType.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ChartType.ArrowColor = System.Drawing.Color.Green
        Me.ddl_ChartType.BindedControl = CType(resources.GetObject("ddl_ChartType.BindedControl"), talleNex.CustomComboBox.ControlloAssociato)
        Me.ddl_ChartType.BorderStyle = talleNex.CustomComboBox.TipiBordi.FlatXP
        Me.ddl_ChartType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ChartType.ColumnNum = 1
        Me.ddl_ChartType.ColumnWidth = "121"
        Me.ddl_ChartType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ChartType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ChartType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ChartType.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ChartType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ChartType.DisplayMember = "Text"
        Me.ddl_ChartType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ChartType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ChartType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ChartType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ChartType.DropDownStyle = talleNex.CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_ChartType.DropDownWidth = 141
        Me.ddl_ChartType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ChartType.GridLineHorizontal = False
        Me.ddl_ChartType.GridLineVertical = False
        Me.ddl_ChartType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ChartType.HighlightBorderOnMouseEvents = True
        Me.ddl_ChartType.LoadingType = talleNex.CustomComboBox.CaricamentoCombo.ArrayList
        Me.ddl_ChartType.Location = New System.Drawing.Point(797, 41)
        Me.ddl_ChartType.ManagingFastMouseMoving = True
        Me.ddl_ChartType.ManagingFastMouseMovingInterval = 30
        Me.ddl_ChartType.Name = "ddl_ChartType"
        Me.ddl_ChartType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ChartType.SelectedItem = Nothing
        Me.ddl_ChartType.SelectedValue = Nothing
        Me.ddl_ChartType.Size = New System.Drawing.Size(97, 22)
        Me.ddl_ChartType.TabIndex = 21
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Refresh)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(900, 33)
        Me.pnl_Header.TabIndex = 237
        '
        'btn_Refresh
        '
        Me.btn_Refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Refresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Refresh.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_Refresh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Refresh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Refresh.ForeColor = System.Drawing.Color.White
        Me.btn_Refresh.Image = CType(resources.GetObject("btn_Refresh.Image"), System.Drawing.Image)
        Me.btn_Refresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Refresh.Location = New System.Drawing.Point(824, 1)
        Me.btn_Refresh.Name = "btn_Refresh"
        Me.btn_Refresh.Size = New System.Drawing.Size(38, 30)
        Me.btn_Refresh.TabIndex = 245
        Me.btn_Refresh.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(5, 9)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(88, 14)
        Me.lbl_Header.TabIndex = 244
        Me.lbl_Header.Text = "Graph Viewer"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(868, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(28, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'ChartShow
        '
        Me.ChartShow.DataSource = Nothing
        Me.ChartShow.Location = New System.Drawing.Point(6, 70)
        Me.ChartShow.Name = "ChartShow"
        Me.ChartShow.OcxState = CType(resources.GetObject("ChartShow.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ChartShow.Size = New System.Drawing.Size(888, 476)
        Me.ChartShow.TabIndex = 238
        '
        'frmGraphViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(900, 550)
        Me.Controls.Add(Me.ChartShow)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddl_ChartType)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.pnlCompFilter)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmGraphViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmGraphViewer"
        Me.pnlCompFilter.ResumeLayout(False)
        Me.pnlCompFilter.PerformLayout()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ChartShow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCompFilter As System.Windows.Forms.Panel
    Friend WithEvents lbl_Company As System.Windows.Forms.Label
    Friend WithEvents ddl_Company As talleNex.CustomComboBox
    Friend WithEvents lbl_Master_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Maste_1 As System.Windows.Forms.Label
    Friend WithEvents ddl_Master_2 As talleNex.CustomComboBox
    Friend WithEvents ddl_Master_1 As talleNex.CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ddl_ChartType As talleNex.CustomComboBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Refresh As System.Windows.Forms.Button
    Friend WithEvents ChartShow As AxMSChart20Lib.AxMSChart
End Class
