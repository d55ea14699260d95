<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm16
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm16))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.RightFieldBox5 = New System.Windows.Forms.TextBox()
        Me.RightFieldLabel5 = New System.Windows.Forms.Label()
        Me.RightFieldBox4 = New System.Windows.Forms.TextBox()
        Me.RightFieldLabel4 = New System.Windows.Forms.Label()
        Me.RightFieldBox3 = New System.Windows.Forms.TextBox()
        Me.RightFieldLabel3 = New System.Windows.Forms.Label()
        Me.RightFieldBox2 = New System.Windows.Forms.TextBox()
        Me.RightFieldLabel1 = New System.Windows.Forms.Label()
        Me.RightFieldLabel2 = New System.Windows.Forms.Label()
        Me.RightFieldBox1 = New System.Windows.Forms.TextBox()
        Me.MoveDownButton = New System.Windows.Forms.Button()
        Me.MoveUpButton = New System.Windows.Forms.Button()
        Me.ClearSelectedButton = New System.Windows.Forms.Button()
        Me.AddAllButton = New System.Windows.Forms.Button()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.SelectedListBox = New System.Windows.Forms.ListBox()
        Me.AvailableListBox = New System.Windows.Forms.ListBox()
        Me.FieldListLabel = New System.Windows.Forms.Label()
        Me.HiddenComboBox = New System.Windows.Forms.ComboBox()
        Me.SecondaryActionButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.LeftLabel2 = New System.Windows.Forms.Label()
        Me.LeftTextBox2 = New System.Windows.Forms.TextBox()
        Me.LeftLabel1 = New System.Windows.Forms.Label()
        Me.LeftTextBox1 = New System.Windows.Forms.TextBox()
        Me.ToDateLabel = New System.Windows.Forms.Label()
        Me.ToDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.FromDateLabel = New System.Windows.Forms.Label()
        Me.FromDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ComboLabel1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ResultsGrid = New System.Windows.Forms.DataGridView()
        Me.HiddenColumn001 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn002 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn003 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn004 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn005 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn006 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn007 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn008 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn009 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn010 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn011 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn012 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn013 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn014 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn015 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn016 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn017 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn018 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn019 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn020 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn021 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn022 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn023 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn024 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn025 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn026 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn027 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn028 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn029 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn030 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn031 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn032 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn033 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn034 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn035 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn036 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn037 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn038 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn039 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn040 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn041 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn042 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn043 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn044 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn045 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn046 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn047 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn048 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn049 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn050 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn051 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn052 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn053 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn054 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn055 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn056 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn057 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn058 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn059 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn060 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn061 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn062 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn063 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn064 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn065 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn066 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn067 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn068 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn069 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn070 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn071 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn072 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn073 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn074 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn075 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn076 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn077 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn078 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn079 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn080 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn081 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn082 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn083 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn084 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn085 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn086 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn087 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn088 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn089 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn090 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn091 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn092 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn093 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn094 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn095 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn096 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn097 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn098 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn099 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn100 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn101 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn102 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn103 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn104 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn105 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn106 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn107 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn108 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn109 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn110 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn111 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn112 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn113 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn114 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn115 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn116 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn117 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn118 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn119 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn120 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn121 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn122 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn123 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn124 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn125 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn126 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn127 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn128 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn129 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn130 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn131 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn132 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn133 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn134 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn135 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn136 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn137 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn138 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn139 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn140 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn141 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn142 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn143 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn144 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn145 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn146 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn147 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn148 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn149 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn150 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn151 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn152 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn153 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn154 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn155 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn156 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn157 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn158 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn159 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn160 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn161 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn162 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn163 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn164 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn165 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn166 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn167 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn168 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn169 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn170 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn171 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn172 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn173 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn174 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn175 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn176 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn177 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn178 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn179 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn180 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn181 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn182 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn183 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn184 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn185 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn186 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn187 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn188 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn189 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn190 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn191 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn192 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn193 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn194 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn195 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn196 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn197 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn198 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn199 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HiddenColumn200 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RightFieldBox5
        '
        Me.RightFieldBox5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RightFieldBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightFieldBox5.Location = New System.Drawing.Point(432, 110)
        Me.RightFieldBox5.MaxLength = 50
        Me.RightFieldBox5.Name = "RightFieldBox5"
        Me.RightFieldBox5.Size = New System.Drawing.Size(161, 21)
        Me.RightFieldBox5.TabIndex = 365
        '
        'RightFieldLabel5
        '
        Me.RightFieldLabel5.AutoSize = True
        Me.RightFieldLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightFieldLabel5.ForeColor = System.Drawing.Color.Black
        Me.RightFieldLabel5.Location = New System.Drawing.Point(359, 113)
        Me.RightFieldLabel5.Name = "RightFieldLabel5"
        Me.RightFieldLabel5.Size = New System.Drawing.Size(69, 14)
        Me.RightFieldLabel5.TabIndex = 386
        Me.RightFieldLabel5.Text = "B/E Created"
        '
        'RightFieldBox4
        '
        Me.RightFieldBox4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RightFieldBox4.Font = New System.Drawing.Font("Abadi MT Condensed Extra Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightFieldBox4.Location = New System.Drawing.Point(432, 85)
        Me.RightFieldBox4.MaxLength = 50
        Me.RightFieldBox4.Name = "RightFieldBox4"
        Me.RightFieldBox4.Size = New System.Drawing.Size(161, 21)
        Me.RightFieldBox4.TabIndex = 364
        '
        'RightFieldLabel4
        '
        Me.RightFieldLabel4.AutoSize = True
        Me.RightFieldLabel4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightFieldLabel4.ForeColor = System.Drawing.Color.Black
        Me.RightFieldLabel4.Location = New System.Drawing.Point(359, 88)
        Me.RightFieldLabel4.Name = "RightFieldLabel4"
        Me.RightFieldLabel4.Size = New System.Drawing.Size(75, 14)
        Me.RightFieldLabel4.TabIndex = 385
        Me.RightFieldLabel4.Text = "B/E Airport"
        '
        'RightFieldBox3
        '
        Me.RightFieldBox3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RightFieldBox3.Font = New System.Drawing.Font("Abadi MT Condensed Extra Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightFieldBox3.Location = New System.Drawing.Point(432, 60)
        Me.RightFieldBox3.MaxLength = 50
        Me.RightFieldBox3.Name = "RightFieldBox3"
        Me.RightFieldBox3.Size = New System.Drawing.Size(161, 21)
        Me.RightFieldBox3.TabIndex = 362
        '
        'RightFieldLabel3
        '
        Me.RightFieldLabel3.AutoSize = True
        Me.RightFieldLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightFieldLabel3.ForeColor = System.Drawing.Color.Black
        Me.RightFieldLabel3.Location = New System.Drawing.Point(359, 63)
        Me.RightFieldLabel3.Name = "RightFieldLabel3"
        Me.RightFieldLabel3.Size = New System.Drawing.Size(70, 14)
        Me.RightFieldLabel3.TabIndex = 384
        Me.RightFieldLabel3.Text = "Transactoin"
        '
        'RightFieldBox2
        '
        Me.RightFieldBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RightFieldBox2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightFieldBox2.Location = New System.Drawing.Point(432, 35)
        Me.RightFieldBox2.MaxLength = 20
        Me.RightFieldBox2.Name = "RightFieldBox2"
        Me.RightFieldBox2.Size = New System.Drawing.Size(161, 21)
        Me.RightFieldBox2.TabIndex = 361
        '
        'RightFieldLabel1
        '
        Me.RightFieldLabel1.AutoSize = True
        Me.RightFieldLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightFieldLabel1.ForeColor = System.Drawing.Color.Black
        Me.RightFieldLabel1.Location = New System.Drawing.Point(359, 13)
        Me.RightFieldLabel1.Name = "RightFieldLabel1"
        Me.RightFieldLabel1.Size = New System.Drawing.Size(46, 14)
        Me.RightFieldLabel1.TabIndex = 383
        Me.RightFieldLabel1.Text = "Started"
        '
        'RightFieldLabel2
        '
        Me.RightFieldLabel2.AutoSize = True
        Me.RightFieldLabel2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightFieldLabel2.ForeColor = System.Drawing.Color.Black
        Me.RightFieldLabel2.Location = New System.Drawing.Point(359, 38)
        Me.RightFieldLabel2.Name = "RightFieldLabel2"
        Me.RightFieldLabel2.Size = New System.Drawing.Size(55, 14)
        Me.RightFieldLabel2.TabIndex = 382
        Me.RightFieldLabel2.Text = "Enquiry"
        '
        'RightFieldBox1
        '
        Me.RightFieldBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RightFieldBox1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightFieldBox1.Location = New System.Drawing.Point(432, 10)
        Me.RightFieldBox1.MaxLength = 20
        Me.RightFieldBox1.Name = "RightFieldBox1"
        Me.RightFieldBox1.Size = New System.Drawing.Size(161, 21)
        Me.RightFieldBox1.TabIndex = 359
        '
        'MoveDownButton
        '
        Me.MoveDownButton.BackColor = System.Drawing.SystemColors.Control
        Me.MoveDownButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveDownButton.Image = CType(resources.GetObject("CMDATE.Image"), System.Drawing.Image)
        Me.MoveDownButton.Location = New System.Drawing.Point(855, 116)
        Me.MoveDownButton.Name = "MoveDownButton"
        Me.MoveDownButton.Size = New System.Drawing.Size(28, 28)
        Me.MoveDownButton.TabIndex = 374
        Me.MoveDownButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.MoveDownButton.UseVisualStyleBackColor = False
        '
        'MoveUpButton
        '
        Me.MoveUpButton.BackColor = System.Drawing.SystemColors.Control
        Me.MoveUpButton.Font = New System.Drawing.Font("Ebrima", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveUpButton.Image = CType(resources.GetObject("CMENQUIRY.Image"), System.Drawing.Image)
        Me.MoveUpButton.Location = New System.Drawing.Point(855, 85)
        Me.MoveUpButton.Name = "MoveUpButton"
        Me.MoveUpButton.Size = New System.Drawing.Size(28, 28)
        Me.MoveUpButton.TabIndex = 373
        Me.MoveUpButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.MoveUpButton.UseVisualStyleBackColor = False
        '
        'ClearSelectedButton
        '
        Me.ClearSelectedButton.BackColor = System.Drawing.SystemColors.Control
        Me.ClearSelectedButton.Location = New System.Drawing.Point(717, 123)
        Me.ClearSelectedButton.Name = "ClearSelectedButton"
        Me.ClearSelectedButton.Size = New System.Drawing.Size(28, 21)
        Me.ClearSelectedButton.TabIndex = 371
        Me.ClearSelectedButton.Text = "+"
        Me.ClearSelectedButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ClearSelectedButton.UseVisualStyleBackColor = False
        '
        'AddAllButton
        '
        Me.AddAllButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddAllButton.Location = New System.Drawing.Point(717, 98)
        Me.AddAllButton.Name = "AddAllButton"
        Me.AddAllButton.Size = New System.Drawing.Size(28, 21)
        Me.AddAllButton.TabIndex = 370
        Me.AddAllButton.Text = "> >"
        Me.AddAllButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddAllButton.UseVisualStyleBackColor = False
        '
        'RemoveButton
        '
        Me.RemoveButton.BackColor = System.Drawing.SystemColors.Control
        Me.RemoveButton.Font = New System.Drawing.Font("Ebrima", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveButton.Image = CType(resources.GetObject("CMPLUS7.Image"), System.Drawing.Image)
        Me.RemoveButton.Location = New System.Drawing.Point(717, 34)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Size = New System.Drawing.Size(28, 21)
        Me.RemoveButton.TabIndex = 369
        Me.RemoveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RemoveButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.BackColor = System.Drawing.SystemColors.Control
        Me.AddButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Image = CType(resources.GetObject("CMEQUAL.Image"), System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(717, 10)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(28, 21)
        Me.AddButton.TabIndex = 368
        Me.AddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AddButton.UseVisualStyleBackColor = False
        '
        'SelectedListBox
        '
        Me.SelectedListBox.FormattingEnabled = True
        Me.SelectedListBox.Location = New System.Drawing.Point(750, 10)
        Me.SelectedListBox.Name = "SelectedListBox"
        Me.SelectedListBox.Size = New System.Drawing.Size(100, 134)
        Me.SelectedListBox.TabIndex = 372
        '
        'AvailableListBox
        '
        Me.AvailableListBox.FormattingEnabled = True
        Me.AvailableListBox.Location = New System.Drawing.Point(611, 10)
        Me.AvailableListBox.Name = "AvailableListBox"
        Me.AvailableListBox.Size = New System.Drawing.Size(100, 134)
        Me.AvailableListBox.TabIndex = 367
        '
        'FieldListLabel
        '
        Me.FieldListLabel.AutoSize = True
        Me.FieldListLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldListLabel.Location = New System.Drawing.Point(5, 116)
        Me.FieldListLabel.Name = "FieldListLabel"
        Me.FieldListLabel.Size = New System.Drawing.Size(53, 13)
        Me.FieldListLabel.TabIndex = 381
        Me.FieldListLabel.Text = "Field List"
        Me.FieldListLabel.Visible = False
        '
        'HiddenComboBox
        '
        Me.HiddenComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HiddenComboBox.FormattingEnabled = True
        Me.HiddenComboBox.Location = New System.Drawing.Point(76, 112)
        Me.HiddenComboBox.Name = "HiddenComboBox"
        Me.HiddenComboBox.Size = New System.Drawing.Size(270, 21)
        Me.HiddenComboBox.TabIndex = 357
        Me.HiddenComboBox.Tag = "OPERATOR"
        Me.HiddenComboBox.Visible = False
        '
        'SecondaryActionButton
        '
        Me.SecondaryActionButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondaryActionButton.BackColor = System.Drawing.SystemColors.Control
        Me.SecondaryActionButton.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.SecondaryActionButton.Image = CType(resources.GetObject("cmdAllFields.Image"), System.Drawing.Image)
        Me.SecondaryActionButton.Location = New System.Drawing.Point(911, 42)
        Me.SecondaryActionButton.Name = "SecondaryActionButton"
        Me.SecondaryActionButton.Size = New System.Drawing.Size(72, 30)
        Me.SecondaryActionButton.TabIndex = 376
        Me.SecondaryActionButton.Text = "&Show All"
        Me.SecondaryActionButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SecondaryActionButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = CType(ImageResources.ClearImage, System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(911, 76)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(72, 29)
        Me.CloseButton.TabIndex = 377
        Me.CloseButton.Text = "C&lear"
        Me.CloseButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'SearchButton
        '
        Me.SearchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchButton.BackColor = System.Drawing.SystemColors.Control
        Me.SearchButton.Font = New System.Drawing.Font("Segoe Script", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButton.Image = CType(ImageResources.SaveImage, System.Drawing.Image)
        Me.SearchButton.Location = New System.Drawing.Point(911, 10)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(72, 29)
        Me.SearchButton.TabIndex = 375
        Me.SearchButton.Text = "S&ave"
        Me.SearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SearchButton.UseVisualStyleBackColor = False
        '
        'StatusLabel
        '
        Me.StatusLabel.Font = New System.Drawing.Font("Maiandra GD", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Maroon
        Me.StatusLabel.Location = New System.Drawing.Point(889, 126)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(94, 18)
        Me.StatusLabel.TabIndex = 380
        Me.StatusLabel.Text = "Select Order"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LeftLabel2
        '
        Me.LeftLabel2.AutoSize = True
        Me.LeftLabel2.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LeftLabel2.ForeColor = System.Drawing.Color.Black
        Me.LeftLabel2.Location = New System.Drawing.Point(5, 89)
        Me.LeftLabel2.Name = "LeftLabel2"
        Me.LeftLabel2.Size = New System.Drawing.Size(56, 13)
        Me.LeftLabel2.TabIndex = 379
        Me.LeftLabel2.Text = "Test Value"
        '
        'LeftTextBox2
        '
        Me.LeftTextBox2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LeftTextBox2.Location = New System.Drawing.Point(76, 85)
        Me.LeftTextBox2.MaxLength = 100
        Me.LeftTextBox2.Name = "LeftTextBox2"
        Me.LeftTextBox2.Size = New System.Drawing.Size(270, 21)
        Me.LeftTextBox2.TabIndex = 358
        '
        'LeftLabel1
        '
        Me.LeftLabel1.AutoSize = True
        Me.LeftLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LeftLabel1.ForeColor = System.Drawing.Color.Black
        Me.LeftLabel1.Location = New System.Drawing.Point(5, 64)
        Me.LeftLabel1.Name = "LeftLabel1"
        Me.LeftLabel1.Size = New System.Drawing.Size(53, 13)
        Me.LeftLabel1.TabIndex = 378
        Me.LeftLabel1.Text = "Criteria 2"
        '
        'LeftTextBox1
        '
        Me.LeftTextBox1.Font = New System.Drawing.Font("Abadi MT Condensed Extra Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LeftTextBox1.Location = New System.Drawing.Point(76, 60)
        Me.LeftTextBox1.MaxLength = 100
        Me.LeftTextBox1.Name = "LeftTextBox1"
        Me.LeftTextBox1.Size = New System.Drawing.Size(270, 21)
        Me.LeftTextBox1.TabIndex = 356
        '
        'ToDateLabel
        '
        Me.ToDateLabel.AutoSize = True
        Me.ToDateLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDateLabel.Location = New System.Drawing.Point(204, 14)
        Me.ToDateLabel.Name = "ToDateLabel"
        Me.ToDateLabel.Size = New System.Drawing.Size(17, 13)
        Me.ToDateLabel.TabIndex = 366
        Me.ToDateLabel.Text = "To"
        '
        'ToDatePicker
        '
        Me.ToDatePicker.Checked = False
        Me.ToDatePicker.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.ToDatePicker.Font = New System.Drawing.Font("Times New Roman", 8.25!)
        Me.ToDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToDatePicker.Location = New System.Drawing.Point(224, 10)
        Me.ToDatePicker.Name = "ToDatePicker"
        Me.ToDatePicker.ShowCheckBox = True
        Me.ToDatePicker.Size = New System.Drawing.Size(122, 21)
        Me.ToDatePicker.TabIndex = 354
        '
        'FromDateLabel
        '
        Me.FromDateLabel.AutoSize = True
        Me.FromDateLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromDateLabel.Location = New System.Drawing.Point(5, 14)
        Me.FromDateLabel.Name = "FromDateLabel"
        Me.FromDateLabel.Size = New System.Drawing.Size(31, 13)
        Me.FromDateLabel.TabIndex = 363
        Me.FromDateLabel.Text = "Date"
        '
        'FromDatePicker
        '
        Me.FromDatePicker.Checked = False
        Me.FromDatePicker.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.FromDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDatePicker.Location = New System.Drawing.Point(76, 10)
        Me.FromDatePicker.Name = "FromDatePicker"
        Me.FromDatePicker.ShowCheckBox = True
        Me.FromDatePicker.Size = New System.Drawing.Size(122, 21)
        Me.FromDatePicker.TabIndex = 353
        '
        'ComboLabel1
        '
        Me.ComboLabel1.AutoSize = True
        Me.ComboLabel1.Font = New System.Drawing.Font("Maiandra GD", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboLabel1.Location = New System.Drawing.Point(5, 39)
        Me.ComboLabel1.Name = "ComboLabel1"
        Me.ComboLabel1.Size = New System.Drawing.Size(69, 13)
        Me.ComboLabel1.TabIndex = 360
        Me.ComboLabel1.Text = "Select Field"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(76, 35)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(270, 21)
        Me.ComboBox1.TabIndex = 355
        '
        'ResultsGrid
        '
        Me.ResultsGrid.AllowUserToAddRows = False
        Me.ResultsGrid.AllowUserToDeleteRows = False
        Me.ResultsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightCyan
        Me.ResultsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ResultsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ResultsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() { _
            Me.HiddenColumn001, Me.HiddenColumn002, Me.HiddenColumn003, Me.HiddenColumn004, Me.HiddenColumn005, Me.HiddenColumn006, Me.HiddenColumn007, Me.HiddenColumn008, Me.HiddenColumn009, Me.HiddenColumn010, _
            Me.HiddenColumn011, Me.HiddenColumn012, Me.HiddenColumn013, Me.HiddenColumn014, Me.HiddenColumn015, Me.HiddenColumn016, Me.HiddenColumn017, Me.HiddenColumn018, Me.HiddenColumn019, Me.HiddenColumn020, _
            Me.HiddenColumn021, Me.HiddenColumn022, Me.HiddenColumn023, Me.HiddenColumn024, Me.HiddenColumn025, Me.HiddenColumn026, Me.HiddenColumn027, Me.HiddenColumn028, Me.HiddenColumn029, Me.HiddenColumn030, _
            Me.HiddenColumn031, Me.HiddenColumn032, Me.HiddenColumn033, Me.HiddenColumn034, Me.HiddenColumn035, Me.HiddenColumn036, Me.HiddenColumn037, Me.HiddenColumn038, Me.HiddenColumn039, Me.HiddenColumn040, _
            Me.HiddenColumn041, Me.HiddenColumn042, Me.HiddenColumn043, Me.HiddenColumn044, Me.HiddenColumn045, Me.HiddenColumn046, Me.HiddenColumn047, Me.HiddenColumn048, Me.HiddenColumn049, Me.HiddenColumn050, _
            Me.HiddenColumn051, Me.HiddenColumn052, Me.HiddenColumn053, Me.HiddenColumn054, Me.HiddenColumn055, Me.HiddenColumn056, Me.HiddenColumn057, Me.HiddenColumn058, Me.HiddenColumn059, Me.HiddenColumn060, _
            Me.HiddenColumn061, Me.HiddenColumn062, Me.HiddenColumn063, Me.HiddenColumn064, Me.HiddenColumn065, Me.HiddenColumn066, Me.HiddenColumn067, Me.HiddenColumn068, Me.HiddenColumn069, Me.HiddenColumn070, _
            Me.HiddenColumn071, Me.HiddenColumn072, Me.HiddenColumn073, Me.HiddenColumn074, Me.HiddenColumn075, Me.HiddenColumn076, Me.HiddenColumn077, Me.HiddenColumn078, Me.HiddenColumn079, Me.HiddenColumn080, _
            Me.HiddenColumn081, Me.HiddenColumn082, Me.HiddenColumn083, Me.HiddenColumn084, Me.HiddenColumn085, Me.HiddenColumn086, Me.HiddenColumn087, Me.HiddenColumn088, Me.HiddenColumn089, Me.HiddenColumn090, _
            Me.HiddenColumn091, Me.HiddenColumn092, Me.HiddenColumn093, Me.HiddenColumn094, Me.HiddenColumn095, Me.HiddenColumn096, Me.HiddenColumn097, Me.HiddenColumn098, Me.HiddenColumn099, Me.HiddenColumn100, _
            Me.HiddenColumn101, Me.HiddenColumn102, Me.HiddenColumn103, Me.HiddenColumn104, Me.HiddenColumn105, Me.HiddenColumn106, Me.HiddenColumn107, Me.HiddenColumn108, Me.HiddenColumn109, Me.HiddenColumn110, _
            Me.HiddenColumn111, Me.HiddenColumn112, Me.HiddenColumn113, Me.HiddenColumn114, Me.HiddenColumn115, Me.HiddenColumn116, Me.HiddenColumn117, Me.HiddenColumn118, Me.HiddenColumn119, Me.HiddenColumn120, _
            Me.HiddenColumn121, Me.HiddenColumn122, Me.HiddenColumn123, Me.HiddenColumn124, Me.HiddenColumn125, Me.HiddenColumn126, Me.HiddenColumn127, Me.HiddenColumn128, Me.HiddenColumn129, Me.HiddenColumn130, _
            Me.HiddenColumn131, Me.HiddenColumn132, Me.HiddenColumn133, Me.HiddenColumn134, Me.HiddenColumn135, Me.HiddenColumn136, Me.HiddenColumn137, Me.HiddenColumn138, Me.HiddenColumn139, Me.HiddenColumn140, _
            Me.HiddenColumn141, Me.HiddenColumn142, Me.HiddenColumn143, Me.HiddenColumn144, Me.HiddenColumn145, Me.HiddenColumn146, Me.HiddenColumn147, Me.HiddenColumn148, Me.HiddenColumn149, Me.HiddenColumn150, _
            Me.HiddenColumn151, Me.HiddenColumn152, Me.HiddenColumn153, Me.HiddenColumn154, Me.HiddenColumn155, Me.HiddenColumn156, Me.HiddenColumn157, Me.HiddenColumn158, Me.HiddenColumn159, Me.HiddenColumn160, _
            Me.HiddenColumn161, Me.HiddenColumn162, Me.HiddenColumn163, Me.HiddenColumn164, Me.HiddenColumn165, Me.HiddenColumn166, Me.HiddenColumn167, Me.HiddenColumn168, Me.HiddenColumn169, Me.HiddenColumn170, _
            Me.HiddenColumn171, Me.HiddenColumn172, Me.HiddenColumn173, Me.HiddenColumn174, Me.HiddenColumn175, Me.HiddenColumn176, Me.HiddenColumn177, Me.HiddenColumn178, Me.HiddenColumn179, Me.HiddenColumn180, _
            Me.HiddenColumn181, Me.HiddenColumn182, Me.HiddenColumn183, Me.HiddenColumn184, Me.HiddenColumn185, Me.HiddenColumn186, Me.HiddenColumn187, Me.HiddenColumn188, Me.HiddenColumn189, Me.HiddenColumn190, _
            Me.HiddenColumn191, Me.HiddenColumn192, Me.HiddenColumn193, Me.HiddenColumn194, Me.HiddenColumn195, Me.HiddenColumn196, Me.HiddenColumn197, Me.HiddenColumn198, Me.HiddenColumn199, Me.HiddenColumn200})
        Me.ResultsGrid.Location = New System.Drawing.Point(6, 154)
        Me.ResultsGrid.Name = "ResultsGrid"
        Me.ResultsGrid.ReadOnly = True
        Me.ResultsGrid.RowHeadersWidth = 21
        Me.ResultsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.ResultsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ResultsGrid.Size = New System.Drawing.Size(983, 468)
        Me.ResultsGrid.TabIndex = 387
        '
        'HiddenColumn001
        '
        Me.HiddenColumn001.HeaderText = "Customer Code"
        Me.HiddenColumn001.Name = "HiddenColumn001"
        Me.HiddenColumn001.ReadOnly = True
        Me.HiddenColumn001.Visible = False
        '
        'HiddenColumn002
        '
        Me.HiddenColumn002.HeaderText = "HiddenColumn002"
        Me.HiddenColumn002.Name = "HiddenColumn002"
        Me.HiddenColumn002.ReadOnly = True
        Me.HiddenColumn002.Visible = False
        '
        'HiddenColumn003
        '
        Me.HiddenColumn003.HeaderText = "HiddenColumn003"
        Me.HiddenColumn003.Name = "HiddenColumn003"
        Me.HiddenColumn003.ReadOnly = True
        Me.HiddenColumn003.Visible = False
        '
        'HiddenColumn004
        '
        Me.HiddenColumn004.HeaderText = "Country"
        Me.HiddenColumn004.Name = "HiddenColumn004"
        Me.HiddenColumn004.ReadOnly = True
        Me.HiddenColumn004.Visible = False
        '
        'HiddenColumn005
        '
        Me.HiddenColumn005.HeaderText = "ABI"
        Me.HiddenColumn005.Name = "HiddenColumn005"
        Me.HiddenColumn005.ReadOnly = True
        Me.HiddenColumn005.Visible = False
        '
        'HiddenColumn006
        '
        Me.HiddenColumn006.HeaderText = "Header No."
        Me.HiddenColumn006.Name = "HiddenColumn006"
        Me.HiddenColumn006.ReadOnly = True
        Me.HiddenColumn006.Visible = False
        '
        'HiddenColumn007
        '
        Me.HiddenColumn007.HeaderText = "HSC Code"
        Me.HiddenColumn007.Name = "HiddenColumn007"
        Me.HiddenColumn007.ReadOnly = True
        Me.HiddenColumn007.Visible = False
        '
        'HiddenColumn008
        '
        Me.HiddenColumn008.HeaderText = "WITHDRAW DATE"
        Me.HiddenColumn008.Name = "HiddenColumn008"
        Me.HiddenColumn008.ReadOnly = True
        Me.HiddenColumn008.Visible = False
        '
        'HiddenColumn009
        '
        Me.HiddenColumn009.HeaderText = "HiddenColumn009"
        Me.HiddenColumn009.Name = "HiddenColumn009"
        Me.HiddenColumn009.ReadOnly = True
        Me.HiddenColumn009.Visible = False
        '
        'HiddenColumn010
        '
        Me.HiddenColumn010.HeaderText = "Valution Date"
        Me.HiddenColumn010.Name = "HiddenColumn010"
        Me.HiddenColumn010.ReadOnly = True
        Me.HiddenColumn010.Visible = False
        '
        'HiddenColumn011
        '
        Me.HiddenColumn011.HeaderText = "CDVN NO."
        Me.HiddenColumn011.Name = "HiddenColumn011"
        Me.HiddenColumn011.ReadOnly = True
        Me.HiddenColumn011.Visible = False
        '
        'HiddenColumn012
        '
        Me.HiddenColumn012.HeaderText = "FDAAFN NO."
        Me.HiddenColumn012.Name = "HiddenColumn012"
        Me.HiddenColumn012.ReadOnly = True
        Me.HiddenColumn012.Visible = False
        '
        'HiddenColumn013
        '
        Me.HiddenColumn013.HeaderText = "HiddenColumn013"
        Me.HiddenColumn013.Name = "HiddenColumn013"
        Me.HiddenColumn013.ReadOnly = True
        Me.HiddenColumn013.Visible = False
        '
        'HiddenColumn014
        '
        Me.HiddenColumn014.HeaderText = "CIF"
        Me.HiddenColumn014.Name = "HiddenColumn014"
        Me.HiddenColumn014.ReadOnly = True
        Me.HiddenColumn014.Visible = False
        '
        'HiddenColumn015
        '
        Me.HiddenColumn015.HeaderText = "Rate"
        Me.HiddenColumn015.Name = "HiddenColumn015"
        Me.HiddenColumn015.ReadOnly = True
        Me.HiddenColumn015.Visible = False
        '
        'HiddenColumn016
        '
        Me.HiddenColumn016.HeaderText = "B.L. DATE"
        Me.HiddenColumn016.Name = "HiddenColumn016"
        Me.HiddenColumn016.ReadOnly = True
        Me.HiddenColumn016.Visible = False
        '
        'HiddenColumn017
        '
        Me.HiddenColumn017.HeaderText = "B.L. No."
        Me.HiddenColumn017.Name = "HiddenColumn017"
        Me.HiddenColumn017.ReadOnly = True
        Me.HiddenColumn017.Visible = False
        '
        'HiddenColumn018
        '
        Me.HiddenColumn018.HeaderText = "ENTRY DATE"
        Me.HiddenColumn018.Name = "HiddenColumn018"
        Me.HiddenColumn018.ReadOnly = True
        Me.HiddenColumn018.Visible = False
        '
        'HiddenColumn019
        '
        Me.HiddenColumn019.HeaderText = "ENTRY No."
        Me.HiddenColumn019.Name = "HiddenColumn019"
        Me.HiddenColumn019.ReadOnly = True
        Me.HiddenColumn019.Visible = False
        '
        'HiddenColumn020
        '
        Me.HiddenColumn020.HeaderText = "Customes Duties"
        Me.HiddenColumn020.Name = "HiddenColumn020"
        Me.HiddenColumn020.ReadOnly = True
        Me.HiddenColumn020.Visible = False
        '
        'HiddenColumn021
        '
        Me.HiddenColumn021.HeaderText = "HiddenColumn021"
        Me.HiddenColumn021.Name = "HiddenColumn021"
        Me.HiddenColumn021.ReadOnly = True
        Me.HiddenColumn021.Visible = False
        '
        'HiddenColumn022
        '
        Me.HiddenColumn022.HeaderText = "سهم الاشراف"
        Me.HiddenColumn022.Name = "HiddenColumn022"
        Me.HiddenColumn022.ReadOnly = True
        Me.HiddenColumn022.Visible = False
        '
        'HiddenColumn023
        '
        Me.HiddenColumn023.HeaderText = "VAT"
        Me.HiddenColumn023.Name = "HiddenColumn023"
        Me.HiddenColumn023.ReadOnly = True
        Me.HiddenColumn023.Visible = False
        '
        'HiddenColumn024
        '
        Me.HiddenColumn024.HeaderText = "HiddenColumn024"
        Me.HiddenColumn024.Name = "HiddenColumn024"
        Me.HiddenColumn024.ReadOnly = True
        Me.HiddenColumn024.Visible = False
        '
        'HiddenColumn025
        '
        Me.HiddenColumn025.HeaderText = "الرسم السماد"
        Me.HiddenColumn025.Name = "HiddenColumn025"
        Me.HiddenColumn025.ReadOnly = True
        Me.HiddenColumn025.Visible = False
        '
        'HiddenColumn026
        '
        Me.HiddenColumn026.HeaderText = "WEEKEDN HOLIDAY"
        Me.HiddenColumn026.Name = "HiddenColumn026"
        Me.HiddenColumn026.ReadOnly = True
        Me.HiddenColumn026.Visible = False
        '
        'HiddenColumn027
        '
        Me.HiddenColumn027.HeaderText = "Total Others"
        Me.HiddenColumn027.Name = "HiddenColumn027"
        Me.HiddenColumn027.ReadOnly = True
        Me.HiddenColumn027.Visible = False
        '
        'HiddenColumn028
        '
        Me.HiddenColumn028.HeaderText = "Total Duties & Taxes"
        Me.HiddenColumn028.Name = "HiddenColumn028"
        Me.HiddenColumn028.ReadOnly = True
        Me.HiddenColumn028.Visible = False
        '
        'HiddenColumn029
        '
        Me.HiddenColumn029.HeaderText = "Commision"
        Me.HiddenColumn029.Name = "HiddenColumn029"
        Me.HiddenColumn029.ReadOnly = True
        Me.HiddenColumn029.Visible = False
        '
        'HiddenColumn030
        '
        Me.HiddenColumn030.HeaderText = "Total Taxes"
        Me.HiddenColumn030.Name = "HiddenColumn030"
        Me.HiddenColumn030.ReadOnly = True
        Me.HiddenColumn030.Visible = False
        '
        'HiddenColumn031
        '
        Me.HiddenColumn031.HeaderText = "ضمان"
        Me.HiddenColumn031.Name = "HiddenColumn031"
        Me.HiddenColumn031.ReadOnly = True
        Me.HiddenColumn031.Visible = False
        '
        'HiddenColumn032
        '
        Me.HiddenColumn032.HeaderText = "نجدة"
        Me.HiddenColumn032.Name = "HiddenColumn032"
        Me.HiddenColumn032.ReadOnly = True
        Me.HiddenColumn032.Visible = False
        '
        'HiddenColumn033
        '
        Me.HiddenColumn033.HeaderText = "DEMURRAGE"
        Me.HiddenColumn033.Name = "HiddenColumn033"
        Me.HiddenColumn033.ReadOnly = True
        Me.HiddenColumn033.Visible = False
        '
        'HiddenColumn034
        '
        Me.HiddenColumn034.HeaderText = "LCNO."
        Me.HiddenColumn034.Name = "HiddenColumn034"
        Me.HiddenColumn034.ReadOnly = True
        Me.HiddenColumn034.Visible = False
        '
        'HiddenColumn035
        '
        Me.HiddenColumn035.HeaderText = "Invoice Date"
        Me.HiddenColumn035.Name = "HiddenColumn035"
        Me.HiddenColumn035.ReadOnly = True
        Me.HiddenColumn035.Visible = False
        '
        'HiddenColumn036
        '
        Me.HiddenColumn036.HeaderText = "Invoice No"
        Me.HiddenColumn036.Name = "HiddenColumn036"
        Me.HiddenColumn036.ReadOnly = True
        Me.HiddenColumn036.Visible = False
        '
        'HiddenColumn037
        '
        Me.HiddenColumn037.HeaderText = "HiddenColumn037"
        Me.HiddenColumn037.Name = "HiddenColumn037"
        Me.HiddenColumn037.ReadOnly = True
        Me.HiddenColumn037.Visible = False
        '
        'HiddenColumn038
        '
        Me.HiddenColumn038.HeaderText = "Security Date"
        Me.HiddenColumn038.Name = "HiddenColumn038"
        Me.HiddenColumn038.ReadOnly = True
        Me.HiddenColumn038.Visible = False
        '
        'HiddenColumn039
        '
        Me.HiddenColumn039.HeaderText = "Security No"
        Me.HiddenColumn039.Name = "HiddenColumn039"
        Me.HiddenColumn039.ReadOnly = True
        Me.HiddenColumn039.Visible = False
        '
        'HiddenColumn040
        '
        Me.HiddenColumn040.HeaderText = "Security To Whom"
        Me.HiddenColumn040.Name = "HiddenColumn040"
        Me.HiddenColumn040.ReadOnly = True
        Me.HiddenColumn040.Visible = False
        '
        'HiddenColumn041
        '
        Me.HiddenColumn041.HeaderText = "Security Cost"
        Me.HiddenColumn041.Name = "HiddenColumn041"
        Me.HiddenColumn041.ReadOnly = True
        Me.HiddenColumn041.Visible = False
        '
        'HiddenColumn042
        '
        Me.HiddenColumn042.HeaderText = "Security Weeks"
        Me.HiddenColumn042.Name = "HiddenColumn042"
        Me.HiddenColumn042.ReadOnly = True
        Me.HiddenColumn042.Visible = False
        '
        'HiddenColumn043
        '
        Me.HiddenColumn043.HeaderText = "Security CIF"
        Me.HiddenColumn043.Name = "HiddenColumn043"
        Me.HiddenColumn043.ReadOnly = True
        Me.HiddenColumn043.Visible = False
        '
        'HiddenColumn044
        '
        Me.HiddenColumn044.HeaderText = "HiddenColumn044"
        Me.HiddenColumn044.Name = "HiddenColumn044"
        Me.HiddenColumn044.ReadOnly = True
        Me.HiddenColumn044.Visible = False
        '
        'HiddenColumn045
        '
        Me.HiddenColumn045.HeaderText = "Performance To Whom"
        Me.HiddenColumn045.Name = "HiddenColumn045"
        Me.HiddenColumn045.ReadOnly = True
        Me.HiddenColumn045.Visible = False
        '
        'HiddenColumn046
        '
        Me.HiddenColumn046.HeaderText = "Performance No"
        Me.HiddenColumn046.Name = "HiddenColumn046"
        Me.HiddenColumn046.ReadOnly = True
        Me.HiddenColumn046.Visible = False
        '
        'HiddenColumn047
        '
        Me.HiddenColumn047.HeaderText = "Performance Cost"
        Me.HiddenColumn047.Name = "HiddenColumn047"
        Me.HiddenColumn047.ReadOnly = True
        Me.HiddenColumn047.Visible = False
        '
        'HiddenColumn048
        '
        Me.HiddenColumn048.HeaderText = "Performance Weeks"
        Me.HiddenColumn048.Name = "HiddenColumn048"
        Me.HiddenColumn048.ReadOnly = True
        Me.HiddenColumn048.Visible = False
        '
        'HiddenColumn049
        '
        Me.HiddenColumn049.HeaderText = "Performance CIF"
        Me.HiddenColumn049.Name = "HiddenColumn049"
        Me.HiddenColumn049.ReadOnly = True
        Me.HiddenColumn049.Visible = False
        '
        'HiddenColumn050
        '
        Me.HiddenColumn050.HeaderText = "HiddenColumn050"
        Me.HiddenColumn050.Name = "HiddenColumn050"
        Me.HiddenColumn050.ReadOnly = True
        Me.HiddenColumn050.Visible = False
        '
        'HiddenColumn051
        '
        Me.HiddenColumn051.HeaderText = "Transfare No"
        Me.HiddenColumn051.Name = "HiddenColumn051"
        Me.HiddenColumn051.ReadOnly = True
        Me.HiddenColumn051.Visible = False
        '
        'HiddenColumn052
        '
        Me.HiddenColumn052.HeaderText = "Transfare To Whom"
        Me.HiddenColumn052.Name = "HiddenColumn052"
        Me.HiddenColumn052.ReadOnly = True
        Me.HiddenColumn052.Visible = False
        '
        'HiddenColumn053
        '
        Me.HiddenColumn053.HeaderText = "Transfer Cost"
        Me.HiddenColumn053.Name = "HiddenColumn053"
        Me.HiddenColumn053.ReadOnly = True
        Me.HiddenColumn053.Visible = False
        '
        'HiddenColumn054
        '
        Me.HiddenColumn054.HeaderText = "Transfer Weeks"
        Me.HiddenColumn054.Name = "HiddenColumn054"
        Me.HiddenColumn054.ReadOnly = True
        Me.HiddenColumn054.Visible = False
        '
        'HiddenColumn055
        '
        Me.HiddenColumn055.HeaderText = "Transfer CIF"
        Me.HiddenColumn055.Name = "HiddenColumn055"
        Me.HiddenColumn055.ReadOnly = True
        Me.HiddenColumn055.Visible = False
        '
        'HiddenColumn056
        '
        Me.HiddenColumn056.HeaderText = "USERNO"
        Me.HiddenColumn056.Name = "HiddenColumn056"
        Me.HiddenColumn056.ReadOnly = True
        Me.HiddenColumn056.Visible = False
        '
        'HiddenColumn057
        '
        Me.HiddenColumn057.HeaderText = "Manifest Date"
        Me.HiddenColumn057.Name = "HiddenColumn057"
        Me.HiddenColumn057.ReadOnly = True
        Me.HiddenColumn057.Visible = False
        '
        'HiddenColumn058
        '
        Me.HiddenColumn058.HeaderText = "Onboard Date"
        Me.HiddenColumn058.Name = "HiddenColumn058"
        Me.HiddenColumn058.ReadOnly = True
        Me.HiddenColumn058.Visible = False
        '
        'HiddenColumn059
        '
        Me.HiddenColumn059.HeaderText = "From Place"
        Me.HiddenColumn059.Name = "HiddenColumn059"
        Me.HiddenColumn059.ReadOnly = True
        Me.HiddenColumn059.Visible = False
        '
        'HiddenColumn060
        '
        Me.HiddenColumn060.HeaderText = "To Place"
        Me.HiddenColumn060.Name = "HiddenColumn060"
        Me.HiddenColumn060.ReadOnly = True
        Me.HiddenColumn060.Visible = False
        '
        'HiddenColumn061
        '
        Me.HiddenColumn061.HeaderText = "Type"
        Me.HiddenColumn061.Name = "HiddenColumn061"
        Me.HiddenColumn061.ReadOnly = True
        Me.HiddenColumn061.Visible = False
        '
        'HiddenColumn062
        '
        Me.HiddenColumn062.HeaderText = "SHIP'S NAME"
        Me.HiddenColumn062.Name = "HiddenColumn062"
        Me.HiddenColumn062.ReadOnly = True
        Me.HiddenColumn062.Visible = False
        '
        'HiddenColumn063
        '
        Me.HiddenColumn063.HeaderText = "REFERENCE"
        Me.HiddenColumn063.Name = "HiddenColumn063"
        Me.HiddenColumn063.ReadOnly = True
        Me.HiddenColumn063.Visible = False
        '
        'HiddenColumn064
        '
        Me.HiddenColumn064.HeaderText = "HiddenColumn064"
        Me.HiddenColumn064.Name = "HiddenColumn064"
        Me.HiddenColumn064.ReadOnly = True
        Me.HiddenColumn064.Visible = False
        '
        'HiddenColumn065
        '
        Me.HiddenColumn065.HeaderText = "SIZE"
        Me.HiddenColumn065.Name = "HiddenColumn065"
        Me.HiddenColumn065.ReadOnly = True
        Me.HiddenColumn065.Visible = False
        '
        'HiddenColumn066
        '
        Me.HiddenColumn066.HeaderText = "GUARANTY NO"
        Me.HiddenColumn066.Name = "HiddenColumn066"
        Me.HiddenColumn066.ReadOnly = True
        Me.HiddenColumn066.Visible = False
        '
        'HiddenColumn067
        '
        Me.HiddenColumn067.HeaderText = "TOTAL NET WGHT"
        Me.HiddenColumn067.Name = "HiddenColumn067"
        Me.HiddenColumn067.ReadOnly = True
        Me.HiddenColumn067.Visible = False
        '
        'HiddenColumn068
        '
        Me.HiddenColumn068.HeaderText = "Cont/PKG NO."
        Me.HiddenColumn068.Name = "HiddenColumn068"
        Me.HiddenColumn068.ReadOnly = True
        Me.HiddenColumn068.Visible = False
        '
        'HiddenColumn069
        '
        Me.HiddenColumn069.HeaderText = "DESCRIPTION"
        Me.HiddenColumn069.Name = "HiddenColumn069"
        Me.HiddenColumn069.ReadOnly = True
        Me.HiddenColumn069.Visible = False
        '
        'HiddenColumn070
        '
        Me.HiddenColumn070.HeaderText = "SENDERS"
        Me.HiddenColumn070.Name = "HiddenColumn070"
        Me.HiddenColumn070.ReadOnly = True
        Me.HiddenColumn070.Visible = False
        '
        'HiddenColumn071
        '
        Me.HiddenColumn071.HeaderText = "HiddenColumn071"
        Me.HiddenColumn071.Name = "HiddenColumn071"
        Me.HiddenColumn071.ReadOnly = True
        Me.HiddenColumn071.Visible = False
        '
        'HiddenColumn072
        '
        Me.HiddenColumn072.HeaderText = "BOND No."
        Me.HiddenColumn072.Name = "HiddenColumn072"
        Me.HiddenColumn072.ReadOnly = True
        Me.HiddenColumn072.Visible = False
        '
        'HiddenColumn073
        '
        Me.HiddenColumn073.HeaderText = "BANK"
        Me.HiddenColumn073.Name = "HiddenColumn073"
        Me.HiddenColumn073.ReadOnly = True
        Me.HiddenColumn073.Visible = False
        '
        'HiddenColumn074
        '
        Me.HiddenColumn074.HeaderText = "PORT"
        Me.HiddenColumn074.Name = "HiddenColumn074"
        Me.HiddenColumn074.ReadOnly = True
        Me.HiddenColumn074.Visible = False
        '
        'HiddenColumn075
        '
        Me.HiddenColumn075.HeaderText = "ARR/DEP DATE"
        Me.HiddenColumn075.Name = "HiddenColumn075"
        Me.HiddenColumn075.ReadOnly = True
        Me.HiddenColumn075.Visible = False
        '
        'HiddenColumn076
        '
        Me.HiddenColumn076.HeaderText = "AGENT"
        Me.HiddenColumn076.Name = "HiddenColumn076"
        Me.HiddenColumn076.ReadOnly = True
        Me.HiddenColumn076.Visible = False
        '
        'HiddenColumn077
        '
        Me.HiddenColumn077.HeaderText = "VESSEL/VOY./NAT"
        Me.HiddenColumn077.Name = "HiddenColumn077"
        Me.HiddenColumn077.ReadOnly = True
        Me.HiddenColumn077.Visible = False
        '
        'HiddenColumn078
        '
        Me.HiddenColumn078.HeaderText = "CUSTOMER"
        Me.HiddenColumn078.Name = "HiddenColumn078"
        Me.HiddenColumn078.ReadOnly = True
        Me.HiddenColumn078.Visible = False
        '
        'HiddenColumn079
        '
        Me.HiddenColumn079.HeaderText = "HiddenColumn079"
        Me.HiddenColumn079.Name = "HiddenColumn079"
        Me.HiddenColumn079.ReadOnly = True
        Me.HiddenColumn079.Visible = False
        '
        'HiddenColumn080
        '
        Me.HiddenColumn080.HeaderText = "STORAGEDATE"
        Me.HiddenColumn080.Name = "HiddenColumn080"
        Me.HiddenColumn080.ReadOnly = True
        Me.HiddenColumn080.Visible = False
        '
        'HiddenColumn081
        '
        Me.HiddenColumn081.HeaderText = "HiddenColumn081"
        Me.HiddenColumn081.Name = "HiddenColumn081"
        Me.HiddenColumn081.ReadOnly = True
        Me.HiddenColumn081.Visible = False
        '
        'HiddenColumn082
        '
        Me.HiddenColumn082.HeaderText = "COMPANY"
        Me.HiddenColumn082.Name = "HiddenColumn082"
        Me.HiddenColumn082.ReadOnly = True
        Me.HiddenColumn082.Visible = False
        '
        'HiddenColumn083
        '
        Me.HiddenColumn083.HeaderText = "AGENT"
        Me.HiddenColumn083.Name = "HiddenColumn083"
        Me.HiddenColumn083.ReadOnly = True
        Me.HiddenColumn083.Visible = False
        '
        'HiddenColumn084
        '
        Me.HiddenColumn084.HeaderText = "B/L Reliase"
        Me.HiddenColumn084.Name = "HiddenColumn084"
        Me.HiddenColumn084.ReadOnly = True
        Me.HiddenColumn084.Visible = False
        '
        'HiddenColumn085
        '
        Me.HiddenColumn085.HeaderText = "HiddenColumn085"
        Me.HiddenColumn085.Name = "HiddenColumn085"
        Me.HiddenColumn085.ReadOnly = True
        Me.HiddenColumn085.Visible = False
        '
        'HiddenColumn086
        '
        Me.HiddenColumn086.HeaderText = "DELIVERY NO."
        Me.HiddenColumn086.Name = "HiddenColumn086"
        Me.HiddenColumn086.ReadOnly = True
        Me.HiddenColumn086.Visible = False
        '
        'HiddenColumn087
        '
        Me.HiddenColumn087.HeaderText = "Stuffing Date"
        Me.HiddenColumn087.Name = "HiddenColumn087"
        Me.HiddenColumn087.ReadOnly = True
        Me.HiddenColumn087.Visible = False
        '
        'HiddenColumn088
        '
        Me.HiddenColumn088.HeaderText = "Allocation No."
        Me.HiddenColumn088.Name = "HiddenColumn088"
        Me.HiddenColumn088.ReadOnly = True
        Me.HiddenColumn088.Visible = False
        '
        'HiddenColumn089
        '
        Me.HiddenColumn089.HeaderText = "NO_OUT_R"
        Me.HiddenColumn089.Name = "HiddenColumn089"
        Me.HiddenColumn089.ReadOnly = True
        Me.HiddenColumn089.Visible = False
        '
        'HiddenColumn090
        '
        Me.HiddenColumn090.HeaderText = "INVOICENO2"
        Me.HiddenColumn090.Name = "HiddenColumn090"
        Me.HiddenColumn090.ReadOnly = True
        Me.HiddenColumn090.Visible = False
        '
        'HiddenColumn091
        '
        Me.HiddenColumn091.HeaderText = "HiddenColumn091"
        Me.HiddenColumn091.Name = "HiddenColumn091"
        Me.HiddenColumn091.ReadOnly = True
        Me.HiddenColumn091.Visible = False
        '
        'HiddenColumn092
        '
        Me.HiddenColumn092.HeaderText = "TRANSENTRY"
        Me.HiddenColumn092.Name = "HiddenColumn092"
        Me.HiddenColumn092.ReadOnly = True
        Me.HiddenColumn092.Visible = False
        '
        'HiddenColumn093
        '
        Me.HiddenColumn093.HeaderText = "HiddenColumn093"
        Me.HiddenColumn093.Name = "HiddenColumn093"
        Me.HiddenColumn093.ReadOnly = True
        Me.HiddenColumn093.Visible = False
        '
        'HiddenColumn094
        '
        Me.HiddenColumn094.HeaderText = "TRANSGROSS"
        Me.HiddenColumn094.Name = "HiddenColumn094"
        Me.HiddenColumn094.ReadOnly = True
        Me.HiddenColumn094.Visible = False
        '
        'HiddenColumn095
        '
        Me.HiddenColumn095.HeaderText = "TRANSTAXES"
        Me.HiddenColumn095.Name = "HiddenColumn095"
        Me.HiddenColumn095.ReadOnly = True
        Me.HiddenColumn095.Visible = False
        '
        'HiddenColumn096
        '
        Me.HiddenColumn096.HeaderText = "TRANSNET"
        Me.HiddenColumn096.Name = "HiddenColumn096"
        Me.HiddenColumn096.ReadOnly = True
        Me.HiddenColumn096.Visible = False
        '
        'HiddenColumn097
        '
        Me.HiddenColumn097.HeaderText = "HiddenColumn097"
        Me.HiddenColumn097.Name = "HiddenColumn097"
        Me.HiddenColumn097.ReadOnly = True
        Me.HiddenColumn097.Visible = False
        '
        'HiddenColumn098
        '
        Me.HiddenColumn098.HeaderText = "HiddenColumn098"
        Me.HiddenColumn098.Name = "HiddenColumn098"
        Me.HiddenColumn098.ReadOnly = True
        Me.HiddenColumn098.Visible = False
        '
        'HiddenColumn099
        '
        Me.HiddenColumn099.HeaderText = "HiddenColumn099"
        Me.HiddenColumn099.Name = "HiddenColumn099"
        Me.HiddenColumn099.ReadOnly = True
        Me.HiddenColumn099.Visible = False
        '
        'HiddenColumn100
        '
        Me.HiddenColumn100.HeaderText = "HiddenColumn100"
        Me.HiddenColumn100.Name = "HiddenColumn100"
        Me.HiddenColumn100.ReadOnly = True
        Me.HiddenColumn100.Visible = False
        '
        'HiddenColumn101
        '
        Me.HiddenColumn101.HeaderText = "HiddenColumn101"
        Me.HiddenColumn101.Name = "HiddenColumn101"
        Me.HiddenColumn101.ReadOnly = True
        Me.HiddenColumn101.Visible = False
        '
        'HiddenColumn102
        '
        Me.HiddenColumn102.HeaderText = "HiddenColumn102"
        Me.HiddenColumn102.Name = "HiddenColumn102"
        Me.HiddenColumn102.ReadOnly = True
        Me.HiddenColumn102.Visible = False
        '
        'HiddenColumn103
        '
        Me.HiddenColumn103.HeaderText = "HiddenColumn103"
        Me.HiddenColumn103.Name = "HiddenColumn103"
        Me.HiddenColumn103.ReadOnly = True
        Me.HiddenColumn103.Visible = False
        '
        'HiddenColumn104
        '
        Me.HiddenColumn104.HeaderText = "HiddenColumn104"
        Me.HiddenColumn104.Name = "HiddenColumn104"
        Me.HiddenColumn104.ReadOnly = True
        Me.HiddenColumn104.Visible = False
        '
        'HiddenColumn105
        '
        Me.HiddenColumn105.HeaderText = "HiddenColumn105"
        Me.HiddenColumn105.Name = "HiddenColumn105"
        Me.HiddenColumn105.ReadOnly = True
        Me.HiddenColumn105.Visible = False
        '
        'HiddenColumn106
        '
        Me.HiddenColumn106.HeaderText = "HiddenColumn106"
        Me.HiddenColumn106.Name = "HiddenColumn106"
        Me.HiddenColumn106.ReadOnly = True
        Me.HiddenColumn106.Visible = False
        '
        'HiddenColumn107
        '
        Me.HiddenColumn107.HeaderText = "HiddenColumn107"
        Me.HiddenColumn107.Name = "HiddenColumn107"
        Me.HiddenColumn107.ReadOnly = True
        Me.HiddenColumn107.Visible = False
        '
        'HiddenColumn108
        '
        Me.HiddenColumn108.HeaderText = "HiddenColumn108"
        Me.HiddenColumn108.Name = "HiddenColumn108"
        Me.HiddenColumn108.ReadOnly = True
        Me.HiddenColumn108.Visible = False
        '
        'HiddenColumn109
        '
        Me.HiddenColumn109.HeaderText = "HiddenColumn109"
        Me.HiddenColumn109.Name = "HiddenColumn109"
        Me.HiddenColumn109.ReadOnly = True
        Me.HiddenColumn109.Visible = False
        '
        'HiddenColumn110
        '
        Me.HiddenColumn110.HeaderText = "HiddenColumn110"
        Me.HiddenColumn110.Name = "HiddenColumn110"
        Me.HiddenColumn110.ReadOnly = True
        Me.HiddenColumn110.Visible = False
        '
        'HiddenColumn111
        '
        Me.HiddenColumn111.HeaderText = "HiddenColumn111"
        Me.HiddenColumn111.Name = "HiddenColumn111"
        Me.HiddenColumn111.ReadOnly = True
        Me.HiddenColumn111.Visible = False
        '
        'HiddenColumn112
        '
        Me.HiddenColumn112.HeaderText = "HiddenColumn112"
        Me.HiddenColumn112.Name = "HiddenColumn112"
        Me.HiddenColumn112.ReadOnly = True
        Me.HiddenColumn112.Visible = False
        '
        'HiddenColumn113
        '
        Me.HiddenColumn113.HeaderText = "HiddenColumn113"
        Me.HiddenColumn113.Name = "HiddenColumn113"
        Me.HiddenColumn113.ReadOnly = True
        Me.HiddenColumn113.Visible = False
        '
        'HiddenColumn114
        '
        Me.HiddenColumn114.HeaderText = "HiddenColumn114"
        Me.HiddenColumn114.Name = "HiddenColumn114"
        Me.HiddenColumn114.ReadOnly = True
        Me.HiddenColumn114.Visible = False
        '
        'HiddenColumn115
        '
        Me.HiddenColumn115.HeaderText = "HiddenColumn115"
        Me.HiddenColumn115.Name = "HiddenColumn115"
        Me.HiddenColumn115.ReadOnly = True
        Me.HiddenColumn115.Visible = False
        '
        'HiddenColumn116
        '
        Me.HiddenColumn116.HeaderText = "HiddenColumn116"
        Me.HiddenColumn116.Name = "HiddenColumn116"
        Me.HiddenColumn116.ReadOnly = True
        Me.HiddenColumn116.Visible = False
        '
        'HiddenColumn117
        '
        Me.HiddenColumn117.HeaderText = "HiddenColumn117"
        Me.HiddenColumn117.Name = "HiddenColumn117"
        Me.HiddenColumn117.ReadOnly = True
        Me.HiddenColumn117.Visible = False
        '
        'HiddenColumn118
        '
        Me.HiddenColumn118.HeaderText = "HiddenColumn118"
        Me.HiddenColumn118.Name = "HiddenColumn118"
        Me.HiddenColumn118.ReadOnly = True
        Me.HiddenColumn118.Visible = False
        '
        'HiddenColumn119
        '
        Me.HiddenColumn119.HeaderText = "HiddenColumn119"
        Me.HiddenColumn119.Name = "HiddenColumn119"
        Me.HiddenColumn119.ReadOnly = True
        Me.HiddenColumn119.Visible = False
        '
        'HiddenColumn120
        '
        Me.HiddenColumn120.HeaderText = "HiddenColumn120"
        Me.HiddenColumn120.Name = "HiddenColumn120"
        Me.HiddenColumn120.ReadOnly = True
        Me.HiddenColumn120.Visible = False
        '
        'HiddenColumn121
        '
        Me.HiddenColumn121.HeaderText = "HiddenColumn121"
        Me.HiddenColumn121.Name = "HiddenColumn121"
        Me.HiddenColumn121.ReadOnly = True
        Me.HiddenColumn121.Visible = False
        '
        'HiddenColumn122
        '
        Me.HiddenColumn122.HeaderText = "HiddenColumn122"
        Me.HiddenColumn122.Name = "HiddenColumn122"
        Me.HiddenColumn122.ReadOnly = True
        Me.HiddenColumn122.Visible = False
        '
        'HiddenColumn123
        '
        Me.HiddenColumn123.HeaderText = "HiddenColumn123"
        Me.HiddenColumn123.Name = "HiddenColumn123"
        Me.HiddenColumn123.ReadOnly = True
        Me.HiddenColumn123.Visible = False
        '
        'HiddenColumn124
        '
        Me.HiddenColumn124.HeaderText = "HiddenColumn124"
        Me.HiddenColumn124.Name = "HiddenColumn124"
        Me.HiddenColumn124.ReadOnly = True
        Me.HiddenColumn124.Visible = False
        '
        'HiddenColumn125
        '
        Me.HiddenColumn125.HeaderText = "HiddenColumn125"
        Me.HiddenColumn125.Name = "HiddenColumn125"
        Me.HiddenColumn125.ReadOnly = True
        Me.HiddenColumn125.Visible = False
        '
        'HiddenColumn126
        '
        Me.HiddenColumn126.HeaderText = "HiddenColumn126"
        Me.HiddenColumn126.Name = "HiddenColumn126"
        Me.HiddenColumn126.ReadOnly = True
        Me.HiddenColumn126.Visible = False
        '
        'HiddenColumn127
        '
        Me.HiddenColumn127.HeaderText = "HiddenColumn127"
        Me.HiddenColumn127.Name = "HiddenColumn127"
        Me.HiddenColumn127.ReadOnly = True
        Me.HiddenColumn127.Visible = False
        '
        'HiddenColumn128
        '
        Me.HiddenColumn128.HeaderText = "HiddenColumn128"
        Me.HiddenColumn128.Name = "HiddenColumn128"
        Me.HiddenColumn128.ReadOnly = True
        Me.HiddenColumn128.Visible = False
        '
        'HiddenColumn129
        '
        Me.HiddenColumn129.HeaderText = "HiddenColumn129"
        Me.HiddenColumn129.Name = "HiddenColumn129"
        Me.HiddenColumn129.ReadOnly = True
        Me.HiddenColumn129.Visible = False
        '
        'HiddenColumn130
        '
        Me.HiddenColumn130.HeaderText = "HiddenColumn130"
        Me.HiddenColumn130.Name = "HiddenColumn130"
        Me.HiddenColumn130.ReadOnly = True
        Me.HiddenColumn130.Visible = False
        '
        'HiddenColumn131
        '
        Me.HiddenColumn131.HeaderText = "HiddenColumn131"
        Me.HiddenColumn131.Name = "HiddenColumn131"
        Me.HiddenColumn131.ReadOnly = True
        Me.HiddenColumn131.Visible = False
        '
        'HiddenColumn132
        '
        Me.HiddenColumn132.HeaderText = "HiddenColumn132"
        Me.HiddenColumn132.Name = "HiddenColumn132"
        Me.HiddenColumn132.ReadOnly = True
        Me.HiddenColumn132.Visible = False
        '
        'HiddenColumn133
        '
        Me.HiddenColumn133.HeaderText = "HiddenColumn133"
        Me.HiddenColumn133.Name = "HiddenColumn133"
        Me.HiddenColumn133.ReadOnly = True
        Me.HiddenColumn133.Visible = False
        '
        'HiddenColumn134
        '
        Me.HiddenColumn134.HeaderText = "HiddenColumn134"
        Me.HiddenColumn134.Name = "HiddenColumn134"
        Me.HiddenColumn134.ReadOnly = True
        Me.HiddenColumn134.Visible = False
        '
        'HiddenColumn135
        '
        Me.HiddenColumn135.HeaderText = "HiddenColumn135"
        Me.HiddenColumn135.Name = "HiddenColumn135"
        Me.HiddenColumn135.ReadOnly = True
        Me.HiddenColumn135.Visible = False
        '
        'HiddenColumn136
        '
        Me.HiddenColumn136.HeaderText = "HiddenColumn136"
        Me.HiddenColumn136.Name = "HiddenColumn136"
        Me.HiddenColumn136.ReadOnly = True
        Me.HiddenColumn136.Visible = False
        '
        'HiddenColumn137
        '
        Me.HiddenColumn137.HeaderText = "HiddenColumn137"
        Me.HiddenColumn137.Name = "HiddenColumn137"
        Me.HiddenColumn137.ReadOnly = True
        Me.HiddenColumn137.Visible = False
        '
        'HiddenColumn138
        '
        Me.HiddenColumn138.HeaderText = "HiddenColumn138"
        Me.HiddenColumn138.Name = "HiddenColumn138"
        Me.HiddenColumn138.ReadOnly = True
        Me.HiddenColumn138.Visible = False
        '
        'HiddenColumn139
        '
        Me.HiddenColumn139.HeaderText = "HiddenColumn139"
        Me.HiddenColumn139.Name = "HiddenColumn139"
        Me.HiddenColumn139.ReadOnly = True
        Me.HiddenColumn139.Visible = False
        '
        'HiddenColumn140
        '
        Me.HiddenColumn140.HeaderText = "HiddenColumn140"
        Me.HiddenColumn140.Name = "HiddenColumn140"
        Me.HiddenColumn140.ReadOnly = True
        Me.HiddenColumn140.Visible = False
        '
        'HiddenColumn141
        '
        Me.HiddenColumn141.HeaderText = "HiddenColumn141"
        Me.HiddenColumn141.Name = "HiddenColumn141"
        Me.HiddenColumn141.ReadOnly = True
        Me.HiddenColumn141.Visible = False
        '
        'HiddenColumn142
        '
        Me.HiddenColumn142.HeaderText = "HiddenColumn142"
        Me.HiddenColumn142.Name = "HiddenColumn142"
        Me.HiddenColumn142.ReadOnly = True
        Me.HiddenColumn142.Visible = False
        '
        'HiddenColumn143
        '
        Me.HiddenColumn143.HeaderText = "HiddenColumn143"
        Me.HiddenColumn143.Name = "HiddenColumn143"
        Me.HiddenColumn143.ReadOnly = True
        Me.HiddenColumn143.Visible = False
        '
        'HiddenColumn144
        '
        Me.HiddenColumn144.HeaderText = "HiddenColumn144"
        Me.HiddenColumn144.Name = "HiddenColumn144"
        Me.HiddenColumn144.ReadOnly = True
        Me.HiddenColumn144.Visible = False
        '
        'HiddenColumn145
        '
        Me.HiddenColumn145.HeaderText = "HiddenColumn145"
        Me.HiddenColumn145.Name = "HiddenColumn145"
        Me.HiddenColumn145.ReadOnly = True
        Me.HiddenColumn145.Visible = False
        '
        'HiddenColumn146
        '
        Me.HiddenColumn146.HeaderText = "HiddenColumn146"
        Me.HiddenColumn146.Name = "HiddenColumn146"
        Me.HiddenColumn146.ReadOnly = True
        Me.HiddenColumn146.Visible = False
        '
        'HiddenColumn147
        '
        Me.HiddenColumn147.HeaderText = "HiddenColumn147"
        Me.HiddenColumn147.Name = "HiddenColumn147"
        Me.HiddenColumn147.ReadOnly = True
        Me.HiddenColumn147.Visible = False
        '
        'HiddenColumn148
        '
        Me.HiddenColumn148.HeaderText = "HiddenColumn148"
        Me.HiddenColumn148.Name = "HiddenColumn148"
        Me.HiddenColumn148.ReadOnly = True
        Me.HiddenColumn148.Visible = False
        '
        'HiddenColumn149
        '
        Me.HiddenColumn149.HeaderText = "HiddenColumn149"
        Me.HiddenColumn149.Name = "HiddenColumn149"
        Me.HiddenColumn149.ReadOnly = True
        Me.HiddenColumn149.Visible = False
        '
        'HiddenColumn150
        '
        Me.HiddenColumn150.HeaderText = "HiddenColumn150"
        Me.HiddenColumn150.Name = "HiddenColumn150"
        Me.HiddenColumn150.ReadOnly = True
        Me.HiddenColumn150.Visible = False
        '
        'HiddenColumn151
        '
        Me.HiddenColumn151.HeaderText = "HiddenColumn151"
        Me.HiddenColumn151.Name = "HiddenColumn151"
        Me.HiddenColumn151.ReadOnly = True
        Me.HiddenColumn151.Visible = False
        '
        'HiddenColumn152
        '
        Me.HiddenColumn152.HeaderText = "HiddenColumn152"
        Me.HiddenColumn152.Name = "HiddenColumn152"
        Me.HiddenColumn152.ReadOnly = True
        Me.HiddenColumn152.Visible = False
        '
        'HiddenColumn153
        '
        Me.HiddenColumn153.HeaderText = "HiddenColumn153"
        Me.HiddenColumn153.Name = "HiddenColumn153"
        Me.HiddenColumn153.ReadOnly = True
        Me.HiddenColumn153.Visible = False
        '
        'HiddenColumn154
        '
        Me.HiddenColumn154.HeaderText = "HiddenColumn154"
        Me.HiddenColumn154.Name = "HiddenColumn154"
        Me.HiddenColumn154.ReadOnly = True
        Me.HiddenColumn154.Visible = False
        '
        'HiddenColumn155
        '
        Me.HiddenColumn155.HeaderText = "HiddenColumn155"
        Me.HiddenColumn155.Name = "HiddenColumn155"
        Me.HiddenColumn155.ReadOnly = True
        Me.HiddenColumn155.Visible = False
        '
        'HiddenColumn156
        '
        Me.HiddenColumn156.HeaderText = "HiddenColumn156"
        Me.HiddenColumn156.Name = "HiddenColumn156"
        Me.HiddenColumn156.ReadOnly = True
        Me.HiddenColumn156.Visible = False
        '
        'HiddenColumn157
        '
        Me.HiddenColumn157.HeaderText = "HiddenColumn157"
        Me.HiddenColumn157.Name = "HiddenColumn157"
        Me.HiddenColumn157.ReadOnly = True
        Me.HiddenColumn157.Visible = False
        '
        'HiddenColumn158
        '
        Me.HiddenColumn158.HeaderText = "HiddenColumn158"
        Me.HiddenColumn158.Name = "HiddenColumn158"
        Me.HiddenColumn158.ReadOnly = True
        Me.HiddenColumn158.Visible = False
        '
        'HiddenColumn159
        '
        Me.HiddenColumn159.HeaderText = "HiddenColumn159"
        Me.HiddenColumn159.Name = "HiddenColumn159"
        Me.HiddenColumn159.ReadOnly = True
        Me.HiddenColumn159.Visible = False
        '
        'HiddenColumn160
        '
        Me.HiddenColumn160.HeaderText = "HiddenColumn160"
        Me.HiddenColumn160.Name = "HiddenColumn160"
        Me.HiddenColumn160.ReadOnly = True
        Me.HiddenColumn160.Visible = False
        '
        'HiddenColumn161
        '
        Me.HiddenColumn161.HeaderText = "HiddenColumn161"
        Me.HiddenColumn161.Name = "HiddenColumn161"
        Me.HiddenColumn161.ReadOnly = True
        Me.HiddenColumn161.Visible = False
        '
        'HiddenColumn162
        '
        Me.HiddenColumn162.HeaderText = "HiddenColumn162"
        Me.HiddenColumn162.Name = "HiddenColumn162"
        Me.HiddenColumn162.ReadOnly = True
        Me.HiddenColumn162.Visible = False
        '
        'HiddenColumn163
        '
        Me.HiddenColumn163.HeaderText = "HiddenColumn163"
        Me.HiddenColumn163.Name = "HiddenColumn163"
        Me.HiddenColumn163.ReadOnly = True
        Me.HiddenColumn163.Visible = False
        '
        'HiddenColumn164
        '
        Me.HiddenColumn164.HeaderText = "HiddenColumn164"
        Me.HiddenColumn164.Name = "HiddenColumn164"
        Me.HiddenColumn164.ReadOnly = True
        Me.HiddenColumn164.Visible = False
        '
        'HiddenColumn165
        '
        Me.HiddenColumn165.HeaderText = "HiddenColumn165"
        Me.HiddenColumn165.Name = "HiddenColumn165"
        Me.HiddenColumn165.ReadOnly = True
        Me.HiddenColumn165.Visible = False
        '
        'HiddenColumn166
        '
        Me.HiddenColumn166.HeaderText = "HiddenColumn166"
        Me.HiddenColumn166.Name = "HiddenColumn166"
        Me.HiddenColumn166.ReadOnly = True
        Me.HiddenColumn166.Visible = False
        '
        'HiddenColumn167
        '
        Me.HiddenColumn167.HeaderText = "HiddenColumn167"
        Me.HiddenColumn167.Name = "HiddenColumn167"
        Me.HiddenColumn167.ReadOnly = True
        Me.HiddenColumn167.Visible = False
        '
        'HiddenColumn168
        '
        Me.HiddenColumn168.HeaderText = "HiddenColumn168"
        Me.HiddenColumn168.Name = "HiddenColumn168"
        Me.HiddenColumn168.ReadOnly = True
        Me.HiddenColumn168.Visible = False
        '
        'HiddenColumn169
        '
        Me.HiddenColumn169.HeaderText = "HiddenColumn169"
        Me.HiddenColumn169.Name = "HiddenColumn169"
        Me.HiddenColumn169.ReadOnly = True
        Me.HiddenColumn169.Visible = False
        '
        'HiddenColumn170
        '
        Me.HiddenColumn170.HeaderText = "HiddenColumn170"
        Me.HiddenColumn170.Name = "HiddenColumn170"
        Me.HiddenColumn170.ReadOnly = True
        Me.HiddenColumn170.Visible = False
        '
        'HiddenColumn171
        '
        Me.HiddenColumn171.HeaderText = "HiddenColumn171"
        Me.HiddenColumn171.Name = "HiddenColumn171"
        Me.HiddenColumn171.ReadOnly = True
        Me.HiddenColumn171.Visible = False
        '
        'HiddenColumn172
        '
        Me.HiddenColumn172.HeaderText = "HiddenColumn172"
        Me.HiddenColumn172.Name = "HiddenColumn172"
        Me.HiddenColumn172.ReadOnly = True
        Me.HiddenColumn172.Visible = False
        '
        'HiddenColumn173
        '
        Me.HiddenColumn173.HeaderText = "HiddenColumn173"
        Me.HiddenColumn173.Name = "HiddenColumn173"
        Me.HiddenColumn173.ReadOnly = True
        Me.HiddenColumn173.Visible = False
        '
        'HiddenColumn174
        '
        Me.HiddenColumn174.HeaderText = "HiddenColumn174"
        Me.HiddenColumn174.Name = "HiddenColumn174"
        Me.HiddenColumn174.ReadOnly = True
        Me.HiddenColumn174.Visible = False
        '
        'HiddenColumn175
        '
        Me.HiddenColumn175.HeaderText = "HiddenColumn175"
        Me.HiddenColumn175.Name = "HiddenColumn175"
        Me.HiddenColumn175.ReadOnly = True
        Me.HiddenColumn175.Visible = False
        '
        'HiddenColumn176
        '
        Me.HiddenColumn176.HeaderText = "HiddenColumn176"
        Me.HiddenColumn176.Name = "HiddenColumn176"
        Me.HiddenColumn176.ReadOnly = True
        Me.HiddenColumn176.Visible = False
        '
        'HiddenColumn177
        '
        Me.HiddenColumn177.HeaderText = "HiddenColumn177"
        Me.HiddenColumn177.Name = "HiddenColumn177"
        Me.HiddenColumn177.ReadOnly = True
        Me.HiddenColumn177.Visible = False
        '
        'HiddenColumn178
        '
        Me.HiddenColumn178.HeaderText = "HiddenColumn178"
        Me.HiddenColumn178.Name = "HiddenColumn178"
        Me.HiddenColumn178.ReadOnly = True
        Me.HiddenColumn178.Visible = False
        '
        'HiddenColumn179
        '
        Me.HiddenColumn179.HeaderText = "HiddenColumn179"
        Me.HiddenColumn179.Name = "HiddenColumn179"
        Me.HiddenColumn179.ReadOnly = True
        Me.HiddenColumn179.Visible = False
        '
        'HiddenColumn180
        '
        Me.HiddenColumn180.HeaderText = "HiddenColumn180"
        Me.HiddenColumn180.Name = "HiddenColumn180"
        Me.HiddenColumn180.ReadOnly = True
        Me.HiddenColumn180.Visible = False
        '
        'HiddenColumn181
        '
        Me.HiddenColumn181.HeaderText = "HiddenColumn181"
        Me.HiddenColumn181.Name = "HiddenColumn181"
        Me.HiddenColumn181.ReadOnly = True
        Me.HiddenColumn181.Visible = False
        '
        'HiddenColumn182
        '
        Me.HiddenColumn182.HeaderText = "HiddenColumn182"
        Me.HiddenColumn182.Name = "HiddenColumn182"
        Me.HiddenColumn182.ReadOnly = True
        Me.HiddenColumn182.Visible = False
        '
        'HiddenColumn183
        '
        Me.HiddenColumn183.HeaderText = "HiddenColumn183"
        Me.HiddenColumn183.Name = "HiddenColumn183"
        Me.HiddenColumn183.ReadOnly = True
        Me.HiddenColumn183.Visible = False
        '
        'HiddenColumn184
        '
        Me.HiddenColumn184.HeaderText = "HiddenColumn184"
        Me.HiddenColumn184.Name = "HiddenColumn184"
        Me.HiddenColumn184.ReadOnly = True
        Me.HiddenColumn184.Visible = False
        '
        'HiddenColumn185
        '
        Me.HiddenColumn185.HeaderText = "HiddenColumn185"
        Me.HiddenColumn185.Name = "HiddenColumn185"
        Me.HiddenColumn185.ReadOnly = True
        Me.HiddenColumn185.Visible = False
        '
        'HiddenColumn186
        '
        Me.HiddenColumn186.HeaderText = "HiddenColumn186"
        Me.HiddenColumn186.Name = "HiddenColumn186"
        Me.HiddenColumn186.ReadOnly = True
        Me.HiddenColumn186.Visible = False
        '
        'HiddenColumn187
        '
        Me.HiddenColumn187.HeaderText = "HiddenColumn187"
        Me.HiddenColumn187.Name = "HiddenColumn187"
        Me.HiddenColumn187.ReadOnly = True
        Me.HiddenColumn187.Visible = False
        '
        'HiddenColumn188
        '
        Me.HiddenColumn188.HeaderText = "HiddenColumn188"
        Me.HiddenColumn188.Name = "HiddenColumn188"
        Me.HiddenColumn188.ReadOnly = True
        Me.HiddenColumn188.Visible = False
        '
        'HiddenColumn189
        '
        Me.HiddenColumn189.HeaderText = "HiddenColumn189"
        Me.HiddenColumn189.Name = "HiddenColumn189"
        Me.HiddenColumn189.ReadOnly = True
        Me.HiddenColumn189.Visible = False
        '
        'HiddenColumn190
        '
        Me.HiddenColumn190.HeaderText = "HiddenColumn190"
        Me.HiddenColumn190.Name = "HiddenColumn190"
        Me.HiddenColumn190.ReadOnly = True
        Me.HiddenColumn190.Visible = False
        '
        'HiddenColumn191
        '
        Me.HiddenColumn191.HeaderText = "HiddenColumn191"
        Me.HiddenColumn191.Name = "HiddenColumn191"
        Me.HiddenColumn191.ReadOnly = True
        Me.HiddenColumn191.Visible = False
        '
        'HiddenColumn192
        '
        Me.HiddenColumn192.HeaderText = "HiddenColumn192"
        Me.HiddenColumn192.Name = "HiddenColumn192"
        Me.HiddenColumn192.ReadOnly = True
        Me.HiddenColumn192.Visible = False
        '
        'HiddenColumn193
        '
        Me.HiddenColumn193.HeaderText = "HiddenColumn193"
        Me.HiddenColumn193.Name = "HiddenColumn193"
        Me.HiddenColumn193.ReadOnly = True
        Me.HiddenColumn193.Visible = False
        '
        'HiddenColumn194
        '
        Me.HiddenColumn194.HeaderText = "HiddenColumn194"
        Me.HiddenColumn194.Name = "HiddenColumn194"
        Me.HiddenColumn194.ReadOnly = True
        Me.HiddenColumn194.Visible = False
        '
        'HiddenColumn195
        '
        Me.HiddenColumn195.HeaderText = "HiddenColumn195"
        Me.HiddenColumn195.Name = "HiddenColumn195"
        Me.HiddenColumn195.ReadOnly = True
        Me.HiddenColumn195.Visible = False
        '
        'HiddenColumn196
        '
        Me.HiddenColumn196.HeaderText = "HiddenColumn196"
        Me.HiddenColumn196.Name = "HiddenColumn196"
        Me.HiddenColumn196.ReadOnly = True
        Me.HiddenColumn196.Visible = False
        '
        'HiddenColumn197
        '
        Me.HiddenColumn197.HeaderText = "HiddenColumn197"
        Me.HiddenColumn197.Name = "HiddenColumn197"
        Me.HiddenColumn197.ReadOnly = True
        Me.HiddenColumn197.Visible = False
        '
        'HiddenColumn198
        '
        Me.HiddenColumn198.HeaderText = "HiddenColumn198"
        Me.HiddenColumn198.Name = "HiddenColumn198"
        Me.HiddenColumn198.ReadOnly = True
        Me.HiddenColumn198.Visible = False
        '
        'HiddenColumn199
        '
        Me.HiddenColumn199.HeaderText = "HiddenColumn199"
        Me.HiddenColumn199.Name = "HiddenColumn199"
        Me.HiddenColumn199.ReadOnly = True
        Me.HiddenColumn199.Visible = False
        '
        'HiddenColumn200
        '
        Me.HiddenColumn200.HeaderText = "HiddenColumn200"
        Me.HiddenColumn200.Name = "HiddenColumn200"
        Me.HiddenColumn200.ReadOnly = True
        Me.HiddenColumn200.Visible = False
        '
        'ReportForm16
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 633)
        Me.Controls.Add(Me.ResultsGrid)
        Me.Controls.Add(Me.RightFieldBox5)
        Me.Controls.Add(Me.RightFieldLabel5)
        Me.Controls.Add(Me.RightFieldBox4)
        Me.Controls.Add(Me.RightFieldLabel4)
        Me.Controls.Add(Me.RightFieldBox3)
        Me.Controls.Add(Me.RightFieldLabel3)
        Me.Controls.Add(Me.RightFieldBox2)
        Me.Controls.Add(Me.RightFieldLabel1)
        Me.Controls.Add(Me.RightFieldLabel2)
        Me.Controls.Add(Me.RightFieldBox1)
        Me.Controls.Add(Me.MoveDownButton)
        Me.Controls.Add(Me.MoveUpButton)
        Me.Controls.Add(Me.ClearSelectedButton)
        Me.Controls.Add(Me.AddAllButton)
        Me.Controls.Add(Me.RemoveButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.SelectedListBox)
        Me.Controls.Add(Me.AvailableListBox)
        Me.Controls.Add(Me.FieldListLabel)
        Me.Controls.Add(Me.HiddenComboBox)
        Me.Controls.Add(Me.SecondaryActionButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.LeftLabel2)
        Me.Controls.Add(Me.LeftTextBox2)
        Me.Controls.Add(Me.LeftLabel1)
        Me.Controls.Add(Me.LeftTextBox1)
        Me.Controls.Add(Me.ToDateLabel)
        Me.Controls.Add(Me.ToDatePicker)
        Me.Controls.Add(Me.FromDateLabel)
        Me.Controls.Add(Me.FromDatePicker)
        Me.Controls.Add(Me.ComboLabel1)
        Me.Controls.Add(Me.ComboBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ReportForm16"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ADVANCED SNAPSHOT OF ALL WORKSHEET FORM"
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RightFieldBox5 As System.Windows.Forms.TextBox
    Friend WithEvents RightFieldLabel5 As System.Windows.Forms.Label
    Friend WithEvents RightFieldBox4 As System.Windows.Forms.TextBox
    Friend WithEvents RightFieldLabel4 As System.Windows.Forms.Label
    Friend WithEvents RightFieldBox3 As System.Windows.Forms.TextBox
    Friend WithEvents RightFieldLabel3 As System.Windows.Forms.Label
    Friend WithEvents RightFieldBox2 As System.Windows.Forms.TextBox
    Friend WithEvents RightFieldLabel1 As System.Windows.Forms.Label
    Friend WithEvents RightFieldLabel2 As System.Windows.Forms.Label
    Friend WithEvents RightFieldBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MoveDownButton As System.Windows.Forms.Button
    Friend WithEvents MoveUpButton As System.Windows.Forms.Button
    Friend WithEvents ClearSelectedButton As System.Windows.Forms.Button
    Friend WithEvents AddAllButton As System.Windows.Forms.Button
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents SelectedListBox As System.Windows.Forms.ListBox
    Friend WithEvents AvailableListBox As System.Windows.Forms.ListBox
    Friend WithEvents FieldListLabel As System.Windows.Forms.Label
    Friend WithEvents HiddenComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SecondaryActionButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents LeftLabel2 As System.Windows.Forms.Label
    Friend WithEvents LeftTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents LeftLabel1 As System.Windows.Forms.Label
    Friend WithEvents LeftTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ToDateLabel As System.Windows.Forms.Label
    Friend WithEvents ToDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents FromDateLabel As System.Windows.Forms.Label
    Friend WithEvents FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboLabel1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ResultsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents HiddenColumn001 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn002 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn003 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn004 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn005 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn006 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn007 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn008 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn009 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn010 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn011 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn012 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn013 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn014 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn015 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn016 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn017 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn018 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn019 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn020 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn021 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn022 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn023 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn024 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn025 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn026 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn027 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn028 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn029 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn030 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn031 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn032 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn033 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn034 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn035 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn036 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn037 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn038 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn039 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn040 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn041 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn042 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn043 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn044 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn045 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn046 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn047 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn048 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn049 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn050 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn051 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn052 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn053 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn054 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn055 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn056 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn057 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn058 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn059 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn060 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn061 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn062 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn063 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn064 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn065 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn066 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn067 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn068 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn069 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn070 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn071 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn072 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn073 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn074 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn075 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn076 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn077 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn078 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn079 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn080 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn081 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn082 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn083 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn084 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn085 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn086 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn087 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn088 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn089 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn090 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn091 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn092 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn093 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn094 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn095 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn096 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn097 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn098 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn099 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn100 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn101 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn102 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn103 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn104 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn105 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn106 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn107 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn108 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn109 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn110 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn111 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn112 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn113 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn114 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn115 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn116 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn117 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn118 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn119 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn120 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn121 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn122 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn123 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn124 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn125 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn126 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn127 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn128 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn129 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn130 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn131 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn132 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn133 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn134 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn135 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn136 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn137 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn138 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn139 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn140 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn141 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn142 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn143 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn144 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn145 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn146 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn147 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn148 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn149 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn150 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn151 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn152 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn153 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn154 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn155 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn156 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn157 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn158 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn159 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn160 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn161 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn162 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn163 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn164 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn165 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn166 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn167 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn168 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn169 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn170 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn171 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn172 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn173 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn174 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn175 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn176 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn177 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn178 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn179 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn180 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn181 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn182 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn183 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn184 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn185 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn186 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn187 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn188 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn189 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn190 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn191 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn192 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn193 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn194 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn195 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn196 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn197 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn198 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn199 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenColumn200 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
