<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordEditorForm7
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEditorForm7))
        Me.datagrid = New System.Windows.Forms.DataGridView()
        Me.dctitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dcname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dcdesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdimport = New System.Windows.Forms.Button()
        Me._saveButton = New System.Windows.Forms.Button()
        Me.txtautoname = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.datagrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'datagrid
        '
        Me.datagrid.AllowUserToAddRows = False
        Me.datagrid.AllowUserToDeleteRows = False
        Me.datagrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.datagrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dctitle, Me.dcname, Me.dcdesc})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.datagrid.DefaultCellStyle = DataGridViewCellStyle1
        Me.datagrid.Location = New System.Drawing.Point(6, 43)
        Me.datagrid.Name = "datagrid"
        Me.datagrid.Size = New System.Drawing.Size(981, 576)
        Me.datagrid.TabIndex = 1
        '
        'dctitle
        '
        Me.dctitle.HeaderText = "dctitle"
        Me.dctitle.MaxInputLength = 3
        Me.dctitle.Name = "dctitle"
        Me.dctitle.Visible = False
        '
        'name
        '
        Me.dcname.HeaderText = "เขียนเลขที่เอกสาร"
        Me.dcname.MaxInputLength = 250
        Me.dcname.Name = "name"
        Me.dcname.ReadOnly = True
        Me.dcname.Width = 350
        '
        'spec
        '
        Me.dcdesc.HeaderText = "เขียนรายละเอียด"
        Me.dcdesc.MaxInputLength = 1000
        Me.dcdesc.Name = "spec"
        Me.dcdesc.Width = 650
        '
        'cmdimport
        '
        Me.cmdimport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdimport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdimport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdimport.Image = CType(ImageResources.printer_small, System.Drawing.Image)
        Me.cmdimport.Location = New System.Drawing.Point(915, 8)
        Me.cmdimport.Name = "cmdimport"
        Me.cmdimport.Size = New System.Drawing.Size(72, 29)
        Me.cmdimport.TabIndex = 3
        Me.cmdimport.Text = "Print"
        Me.cmdimport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdimport.UseVisualStyleBackColor = False
        '
        'cmdadd
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._saveButton.BackColor = System.Drawing.SystemColors.Control
        Me._saveButton.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._saveButton.Image = CType(ImageResources.exit_18x18, System.Drawing.Image)
        Me._saveButton.Location = New System.Drawing.Point(839, 8)
        Me._saveButton.Name = "cmdadd"
        Me._saveButton.Size = New System.Drawing.Size(72, 29)
        Me._saveButton.TabIndex = 2
        Me._saveButton.Text = "ปิด"
        Me._saveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._saveButton.UseVisualStyleBackColor = False
        '
        'txtautoname
        '
        Me.txtautoname.BackColor = System.Drawing.Color.LightGreen
        Me.txtautoname.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtautoname.Location = New System.Drawing.Point(96, 11)
        Me.txtautoname.Name = "txtautoname"
        Me.txtautoname.Size = New System.Drawing.Size(250, 22)
        Me.txtautoname.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "ค้นหาเอกสาร"
        '
        'RecordEditorForm7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 622)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtautoname)
        Me.Controls.Add(Me.cmdimport)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me.datagrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordEditorForm7"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VB Dynamic Report Enigne"
        CType(Me.datagrid, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.cmdimport.Click, AddressOf Me.cmdimport_Click
        AddHandler Me._saveButton.Click, AddressOf Me.cmdaddDesign_Click
        AddHandler Me.txtautoname.TextChanged, AddressOf Me.txtautoname_TextChanged
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend datagrid As System.Windows.Forms.DataGridView
    Friend cmdimport As System.Windows.Forms.Button
    Friend _saveButton As System.Windows.Forms.Button
    Friend txtautoname As System.Windows.Forms.TextBox
    Friend Label4 As System.Windows.Forms.Label
    Friend dctitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend dcname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend dcdesc As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
