Partial Public Class frmSerializacao
    Inherits System.Windows.Forms.Form

    ' Substituir o método Dispose para limpar a lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtArquivo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents binrdb As System.Windows.Forms.RadioButton
    Friend WithEvents xmlrdb As System.Windows.Forms.RadioButton
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents btnSerializar As System.Windows.Forms.Button
    Friend WithEvents dbgSerializa As System.Windows.Forms.DataGrid
    Friend WithEvents xml1rdb As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.sfd = New System.Windows.Forms.SaveFileDialog
        Me.btnSalvar = New System.Windows.Forms.Button
        Me.btnSerializar = New System.Windows.Forms.Button
        Me.binrdb = New System.Windows.Forms.RadioButton
        Me.xmlrdb = New System.Windows.Forms.RadioButton
        Me.txtArquivo = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.xml1rdb = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.dbgSerializa = New System.Windows.Forms.DataGrid
        Me.GroupBox1.SuspendLayout()
        CType(Me.dbgSerializa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSalvar
        '
        Me.btnSalvar.Location = New System.Drawing.Point(264, 72)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(120, 24)
        Me.btnSalvar.TabIndex = 3
        Me.btnSalvar.Text = "Salvar Arquivo em ..."
        '
        'btnSerializar
        '
        Me.btnSerializar.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSerializar.ForeColor = System.Drawing.Color.Red
        Me.btnSerializar.Location = New System.Drawing.Point(16, 96)
        Me.btnSerializar.Name = "btnSerializar"
        Me.btnSerializar.Size = New System.Drawing.Size(368, 32)
        Me.btnSerializar.TabIndex = 3
        Me.btnSerializar.Text = "Serializar"
        '
        'binrdb
        '
        Me.binrdb.Location = New System.Drawing.Point(272, 24)
        Me.binrdb.Name = "binrdb"
        Me.binrdb.TabIndex = 1
        Me.binrdb.Text = "Binária"
        '
        'xmlrdb
        '
        Me.xmlrdb.Checked = True
        Me.xmlrdb.Location = New System.Drawing.Point(24, 24)
        Me.xmlrdb.Name = "xmlrdb"
        Me.xmlrdb.TabIndex = 0
        Me.xmlrdb.TabStop = True
        Me.xmlrdb.Text = "XML"
        '
        'txtArquivo
        '
        Me.txtArquivo.Location = New System.Drawing.Point(16, 72)
        Me.txtArquivo.Name = "txtArquivo"
        Me.txtArquivo.Size = New System.Drawing.Size(248, 20)
        Me.txtArquivo.TabIndex = 0
        Me.txtArquivo.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.xml1rdb)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnSerializar)
        Me.GroupBox1.Controls.Add(Me.binrdb)
        Me.GroupBox1.Controls.Add(Me.xmlrdb)
        Me.GroupBox1.Controls.Add(Me.txtArquivo)
        Me.GroupBox1.Controls.Add(Me.btnSalvar)
        Me.GroupBox1.Controls.Add(Me.RadioButton6)
        Me.GroupBox1.Controls.Add(Me.RadioButton7)
        Me.GroupBox1.Location = New System.Drawing.Point(48, 200)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 136)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Escolha o tipo de Serialização"
        '
        'xml1rdb
        '
        Me.xml1rdb.Location = New System.Drawing.Point(144, 24)
        Me.xml1rdb.Name = "xml1rdb"
        Me.xml1rdb.TabIndex = 5
        Me.xml1rdb.Text = "XML Serial"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Nome do Arquivo"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(144, 24)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "XML Serial"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(40, 24)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton7.TabIndex = 0
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "XML"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(448, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 104)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Será criado um DataSet que em seguida será serializado conforme a opção do usuár" & _
            "io. O arquivo será salvo como um stream em disco conforme o nome e caminho indic" & _
            "ados."
        '
        'dbgSerializa
        '
        Me.dbgSerializa.AlternatingBackColor = System.Drawing.Color.Lavender
        Me.dbgSerializa.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dbgSerializa.BackgroundColor = System.Drawing.Color.LightGray
        Me.dbgSerializa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dbgSerializa.CaptionBackColor = System.Drawing.Color.LightSteelBlue
        Me.dbgSerializa.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.dbgSerializa.CaptionForeColor = System.Drawing.Color.MidnightBlue
        Me.dbgSerializa.CaptionText = "Tabela Orders e OrdersDetail do banco de dados Northwind.mdb"
        Me.dbgSerializa.DataMember = ""
        Me.dbgSerializa.FlatMode = True
        Me.dbgSerializa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.dbgSerializa.ForeColor = System.Drawing.Color.MidnightBlue
        Me.dbgSerializa.GridLineColor = System.Drawing.Color.Gainsboro
        Me.dbgSerializa.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dbgSerializa.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.dbgSerializa.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.dbgSerializa.HeaderForeColor = System.Drawing.Color.WhiteSmoke
        Me.dbgSerializa.LinkColor = System.Drawing.Color.Teal
        Me.dbgSerializa.Location = New System.Drawing.Point(40, 8)
        Me.dbgSerializa.Name = "dbgSerializa"
        Me.dbgSerializa.ParentRowsBackColor = System.Drawing.Color.Gainsboro
        Me.dbgSerializa.ParentRowsForeColor = System.Drawing.Color.MidnightBlue
        Me.dbgSerializa.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.dbgSerializa.SelectionForeColor = System.Drawing.Color.WhiteSmoke
        Me.dbgSerializa.Size = New System.Drawing.Size(584, 192)
        Me.dbgSerializa.TabIndex = 4
        '
        'frmSerializacao
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(648, 350)
        Me.Controls.Add(Me.dbgSerializa)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Name = "frmSerializacao"
        Me.Text = "Serialziando um DataSet"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dbgSerializa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
