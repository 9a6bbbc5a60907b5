<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.col_SystemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NICname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.btn_ClearNicInfo = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.radio_AutoSelect = New System.Windows.Forms.RadioButton()
        Me.radio_HWdefault = New System.Windows.Forms.RadioButton()
        Me.radio_Auto1000 = New System.Windows.Forms.RadioButton()
        Me.radio_1000 = New System.Windows.Forms.RadioButton()
        Me.radio_10Half = New System.Windows.Forms.RadioButton()
        Me.radio_10Full = New System.Windows.Forms.RadioButton()
        Me.radio_100Half = New System.Windows.Forms.RadioButton()
        Me.radio_100Full = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgv2 = New System.Windows.Forms.DataGridView()
        Me.col_NICNames = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NicRegParam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Auto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_10Full = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_10Half = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_100Full = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_100Half = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_1000 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Auto1000 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_HWDefault = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_ListAllNICs = New System.Windows.Forms.Button()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.input_ListPath = New System.Windows.Forms.TextBox()
        Me.btn_Check = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv1
        '
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_SystemName, Me.col_NICname})
        Me.dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv1.Location = New System.Drawing.Point(0, 0)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(1127, 368)
        Me.dgv1.TabIndex = 0
        '
        'col_SystemName
        '
        Me.col_SystemName.HeaderText = "System Name"
        Me.col_SystemName.Name = "col_SystemName"
        Me.col_SystemName.Width = 97
        '
        'col_NICname
        '
        Me.col_NICname.HeaderText = "NIC Info"
        Me.col_NICname.Name = "col_NICname"
        Me.col_NICname.Width = 71
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_ClearNicInfo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgv2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_ListAllNICs)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_Clear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.input_ListPath)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_Check)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgv1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1127, 618)
        Me.SplitContainer1.SplitterDistance = 246
        Me.SplitContainer1.TabIndex = 1
        '
        'btn_ClearNicInfo
        '
        Me.btn_ClearNicInfo.Location = New System.Drawing.Point(954, 58)
        Me.btn_ClearNicInfo.Name = "btn_ClearNicInfo"
        Me.btn_ClearNicInfo.Size = New System.Drawing.Size(167, 23)
        Me.btn_ClearNicInfo.TabIndex = 17
        Me.btn_ClearNicInfo.Text = "Clear NIC Info"
        Me.btn_ClearNicInfo.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.radio_AutoSelect)
        Me.GroupBox1.Controls.Add(Me.radio_HWdefault)
        Me.GroupBox1.Controls.Add(Me.radio_Auto1000)
        Me.GroupBox1.Controls.Add(Me.radio_1000)
        Me.GroupBox1.Controls.Add(Me.radio_10Half)
        Me.GroupBox1.Controls.Add(Me.radio_10Full)
        Me.GroupBox1.Controls.Add(Me.radio_100Half)
        Me.GroupBox1.Controls.Add(Me.radio_100Full)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(394, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(554, 78)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Set Speed/Duplex While Checking"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(19, 40)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(79, 17)
        Me.RadioButton1.TabIndex = 24
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "No Change"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'radio_AutoSelect
        '
        Me.radio_AutoSelect.AutoSize = True
        Me.radio_AutoSelect.Location = New System.Drawing.Point(436, 55)
        Me.radio_AutoSelect.Name = "radio_AutoSelect"
        Me.radio_AutoSelect.Size = New System.Drawing.Size(77, 17)
        Me.radio_AutoSelect.TabIndex = 23
        Me.radio_AutoSelect.TabStop = True
        Me.radio_AutoSelect.Text = "AutoSelect"
        Me.radio_AutoSelect.UseVisualStyleBackColor = True
        '
        'radio_HWdefault
        '
        Me.radio_HWdefault.AutoSize = True
        Me.radio_HWdefault.Location = New System.Drawing.Point(436, 32)
        Me.radio_HWdefault.Name = "radio_HWdefault"
        Me.radio_HWdefault.Size = New System.Drawing.Size(110, 17)
        Me.radio_HWdefault.TabIndex = 22
        Me.radio_HWdefault.TabStop = True
        Me.radio_HWdefault.Text = "HardwareDefaults"
        Me.radio_HWdefault.UseVisualStyleBackColor = True
        '
        'radio_Auto1000
        '
        Me.radio_Auto1000.AutoSize = True
        Me.radio_Auto1000.Location = New System.Drawing.Point(329, 55)
        Me.radio_Auto1000.Name = "radio_Auto1000"
        Me.radio_Auto1000.Size = New System.Drawing.Size(71, 17)
        Me.radio_Auto1000.TabIndex = 21
        Me.radio_Auto1000.TabStop = True
        Me.radio_Auto1000.Text = "Auto1000"
        Me.radio_Auto1000.UseVisualStyleBackColor = True
        '
        'radio_1000
        '
        Me.radio_1000.AutoSize = True
        Me.radio_1000.Location = New System.Drawing.Point(329, 32)
        Me.radio_1000.Name = "radio_1000"
        Me.radio_1000.Size = New System.Drawing.Size(49, 17)
        Me.radio_1000.TabIndex = 20
        Me.radio_1000.TabStop = True
        Me.radio_1000.Text = "1000"
        Me.radio_1000.UseVisualStyleBackColor = True
        '
        'radio_10Half
        '
        Me.radio_10Half.AutoSize = True
        Me.radio_10Half.Location = New System.Drawing.Point(226, 55)
        Me.radio_10Half.Name = "radio_10Half"
        Me.radio_10Half.Size = New System.Drawing.Size(59, 17)
        Me.radio_10Half.TabIndex = 19
        Me.radio_10Half.TabStop = True
        Me.radio_10Half.Text = "10 Half"
        Me.radio_10Half.UseVisualStyleBackColor = True
        '
        'radio_10Full
        '
        Me.radio_10Full.AutoSize = True
        Me.radio_10Full.Location = New System.Drawing.Point(226, 32)
        Me.radio_10Full.Name = "radio_10Full"
        Me.radio_10Full.Size = New System.Drawing.Size(56, 17)
        Me.radio_10Full.TabIndex = 18
        Me.radio_10Full.TabStop = True
        Me.radio_10Full.Text = "10 Full"
        Me.radio_10Full.UseVisualStyleBackColor = True
        '
        'radio_100Half
        '
        Me.radio_100Half.AutoSize = True
        Me.radio_100Half.Location = New System.Drawing.Point(119, 55)
        Me.radio_100Half.Name = "radio_100Half"
        Me.radio_100Half.Size = New System.Drawing.Size(65, 17)
        Me.radio_100Half.TabIndex = 17
        Me.radio_100Half.TabStop = True
        Me.radio_100Half.Text = "100 Half"
        Me.radio_100Half.UseVisualStyleBackColor = True
        '
        'radio_100Full
        '
        Me.radio_100Full.AutoSize = True
        Me.radio_100Full.Location = New System.Drawing.Point(119, 32)
        Me.radio_100Full.Name = "radio_100Full"
        Me.radio_100Full.Size = New System.Drawing.Size(62, 17)
        Me.radio_100Full.TabIndex = 16
        Me.radio_100Full.TabStop = True
        Me.radio_100Full.Text = "100 Full"
        Me.radio_100Full.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(16, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(420, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "If setting speed/duplex, ensure the NICs support selected speed/duplex!"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Loaded NIC Profiles"
        '
        'dgv2
        '
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.AllowUserToDeleteRows = False
        Me.dgv2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_NICNames, Me.col_NicRegParam, Me.col_Auto, Me.col_10Full, Me.col_10Half, Me.col_100Full, Me.col_100Half, Me.col_1000, Me.col_Auto1000, Me.col_HWDefault})
        Me.dgv2.Location = New System.Drawing.Point(3, 87)
        Me.dgv2.Name = "dgv2"
        Me.dgv2.ReadOnly = True
        Me.dgv2.RowHeadersVisible = False
        Me.dgv2.Size = New System.Drawing.Size(1124, 160)
        Me.dgv2.TabIndex = 7
        '
        'col_NICNames
        '
        Me.col_NICNames.HeaderText = "Nic Name"
        Me.col_NICNames.Name = "col_NICNames"
        Me.col_NICNames.ReadOnly = True
        Me.col_NICNames.Width = 79
        '
        'col_NicRegParam
        '
        Me.col_NicRegParam.HeaderText = "RegParam"
        Me.col_NicRegParam.Name = "col_NicRegParam"
        Me.col_NicRegParam.ReadOnly = True
        Me.col_NicRegParam.Width = 82
        '
        'col_Auto
        '
        Me.col_Auto.HeaderText = "Auto"
        Me.col_Auto.Name = "col_Auto"
        Me.col_Auto.ReadOnly = True
        Me.col_Auto.Width = 54
        '
        'col_10Full
        '
        Me.col_10Full.HeaderText = "10Full"
        Me.col_10Full.Name = "col_10Full"
        Me.col_10Full.ReadOnly = True
        Me.col_10Full.Width = 60
        '
        'col_10Half
        '
        Me.col_10Half.HeaderText = "10Half"
        Me.col_10Half.Name = "col_10Half"
        Me.col_10Half.ReadOnly = True
        Me.col_10Half.Width = 63
        '
        'col_100Full
        '
        Me.col_100Full.HeaderText = "100Full"
        Me.col_100Full.Name = "col_100Full"
        Me.col_100Full.ReadOnly = True
        Me.col_100Full.Width = 66
        '
        'col_100Half
        '
        Me.col_100Half.HeaderText = "100Half"
        Me.col_100Half.Name = "col_100Half"
        Me.col_100Half.ReadOnly = True
        Me.col_100Half.Width = 69
        '
        'col_1000
        '
        Me.col_1000.HeaderText = "1000"
        Me.col_1000.Name = "col_1000"
        Me.col_1000.ReadOnly = True
        Me.col_1000.Width = 56
        '
        'col_Auto1000
        '
        Me.col_Auto1000.HeaderText = "Auto1000"
        Me.col_Auto1000.Name = "col_Auto1000"
        Me.col_Auto1000.ReadOnly = True
        Me.col_Auto1000.Width = 78
        '
        'col_HWDefault
        '
        Me.col_HWDefault.HeaderText = "HWDefault"
        Me.col_HWDefault.Name = "col_HWDefault"
        Me.col_HWDefault.ReadOnly = True
        Me.col_HWDefault.Width = 85
        '
        'btn_ListAllNICs
        '
        Me.btn_ListAllNICs.Location = New System.Drawing.Point(954, 5)
        Me.btn_ListAllNICs.Name = "btn_ListAllNICs"
        Me.btn_ListAllNICs.Size = New System.Drawing.Size(167, 23)
        Me.btn_ListAllNICs.TabIndex = 6
        Me.btn_ListAllNICs.Text = "List All NICs"
        Me.btn_ListAllNICs.UseVisualStyleBackColor = True
        '
        'btn_Clear
        '
        Me.btn_Clear.Location = New System.Drawing.Point(954, 31)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(167, 23)
        Me.btn_Clear.TabIndex = 5
        Me.btn_Clear.Text = "Clear Full Sheet"
        Me.btn_Clear.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Systems List Path:"
        '
        'input_ListPath
        '
        Me.input_ListPath.Location = New System.Drawing.Point(7, 16)
        Me.input_ListPath.Name = "input_ListPath"
        Me.input_ListPath.Size = New System.Drawing.Size(381, 20)
        Me.input_ListPath.TabIndex = 1
        '
        'btn_Check
        '
        Me.btn_Check.Location = New System.Drawing.Point(309, 43)
        Me.btn_Check.Name = "btn_Check"
        Me.btn_Check.Size = New System.Drawing.Size(79, 28)
        Me.btn_Check.TabIndex = 0
        Me.btn_Check.Text = "Run Check"
        Me.btn_Check.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1127, 618)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "[SELLENO] NIC Speed-Duplex"
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btn_Check As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents input_ListPath As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents col_SystemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_NICname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_ListAllNICs As System.Windows.Forms.Button
    Friend WithEvents dgv2 As System.Windows.Forms.DataGridView
    Friend WithEvents col_NICNames As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_NicRegParam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Auto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_10Full As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_10Half As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_100Full As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_100Half As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_1000 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Auto1000 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_HWDefault As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radio_AutoSelect As System.Windows.Forms.RadioButton
    Friend WithEvents radio_HWdefault As System.Windows.Forms.RadioButton
    Friend WithEvents radio_Auto1000 As System.Windows.Forms.RadioButton
    Friend WithEvents radio_1000 As System.Windows.Forms.RadioButton
    Friend WithEvents radio_10Half As System.Windows.Forms.RadioButton
    Friend WithEvents radio_10Full As System.Windows.Forms.RadioButton
    Friend WithEvents radio_100Half As System.Windows.Forms.RadioButton
    Friend WithEvents radio_100Full As System.Windows.Forms.RadioButton
    Friend WithEvents btn_ClearNicInfo As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton

End Class
