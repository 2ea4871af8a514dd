' This form reads the Orders and Order Details tables from an Access database through OLE DB into
' one DataSet, links them by OrderID, shows the orders in a grid and writes the whole DataSet to a
' file. The user first picks the target file through the save dialog, which adjusts its filter to
' the chosen format, and only then can run the serialization, because loading the form disables
' that button. Three radio buttons choose XML with an inline schema, XmlSerializer output or
' binary output.
Partial Public Class frmSerializacao
    Inherits System.Windows.Forms.Form

    Dim TABELA_ORDER As String = "Orders" 'Nome da tabela no dataset
    Dim TABELA_ORDERDETAILS As String = "OrderDetails" 'Nome da tabela no Dataset
    Dim RELACAO_ORDER_ORDERDETAILS As String = "Orders_OrderDetails_Relation"
    Dim CAMPO_ORDERID As String = "OrderID" 'Campo que relaciona as duas tabelas

    Public Sub New()
        MyBase.New()

        ' Chamada requerida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicionar qualquer inicialização depois da chamada InitializeComponent()

    End Sub

    Private Sub btnSerializar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSerializar.Click
        'Antes de realizar a serialização devemos ter algo a ser serializado

        If Me.txtArquivo.Text <> "" Then
            'Criar um dataset 
            Dim meuDs As New DataSet()
            Dim meudb As String
            Dim myOleDbDataAdapter As OleDb.OleDbDataAdapter

            ' The database path is fixed, so the file must exist at that location or the first
            ' Fill throws.
            meudb = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=d:\teste\Northwind.mdb"

            myOleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM Orders", meudb)

            'DataTable Orders
            Dim dtOrders As DataTable
            dtOrders = New DataTable(TABELA_ORDER)

            ' Loading the schema first gives the table its source column types and primary key
            ' before the rows are read.
            myOleDbDataAdapter.FillSchema(dtOrders, SchemaType.Source)
            myOleDbDataAdapter.Fill(dtOrders)

            meuDs.Tables.Add(dtOrders)

            'DataTable OrderDetails
            myOleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM [Order Details]", meudb)
            Dim dtOrderDetails As New DataTable(TABELA_ORDERDETAILS)

            myOleDbDataAdapter.FillSchema(dtOrderDetails, SchemaType.Source)
            myOleDbDataAdapter.Fill(dtOrderDetails)

            meuDs.Tables.Add(dtOrderDetails)

            'Adicionar relação entre tabelas Orders e OrderDetails
            meuDs.Relations.Add(RELACAO_ORDER_ORDERDETAILS, meuDs.Tables(TABELA_ORDER).Columns(CAMPO_ORDERID), meuDs.Tables(TABELA_ORDERDETAILS).Columns(CAMPO_ORDERID), True)

            'Exibee dados serializados no DataGrid
            Me.dbgSerializa.DataSource = meuDs.DefaultViewManager
            ' With the view manager as source, the grid lists Orders and can follow the relation
            ' to each order's detail rows.
            Me.dbgSerializa.DataMember = TABELA_ORDER

            'Criar um stream em disco se o arquivo já existir ele será sobrescrito
            Dim S As IO.Stream = Nothing
            Try
                ' FileMode.Create truncates an existing file, so the old contents are lost even if
                ' serialization later stops.
                S = IO.File.Open(Me.txtArquivo.Text, IO.FileMode.Create, IO.FileAccess.Write)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Serializando dados", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            Try
                If Me.xmlrdb.Checked Then
                    ' Writing the schema inline keeps column types and the relation, so the file
                    ' can be read back without a separate schema.
                    meuDs.WriteXml(S, XmlWriteMode.WriteSchema)
                Else
                    If Me.xml1rdb.Checked Then
                        Dim Xser As New Xml.Serialization.XmlSerializer(GetType(DataSet))
                        Xser.Serialize(S, meuDs)

                    Else
                        If Me.binrdb.Checked Then
                            Dim Bser As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                            Bser.Serialize(S, meuDs)
                        Else
                            MsgBox("Selecione um tipo para serialização...", MsgBoxStyle.Critical, "Erro: tipo de serialização indefinida")
                            ' The file was already created, so it stays empty; the Finally block
                            ' still closes it, but the success message is skipped.
                            Exit Sub
                        End If
                    End If
                End If
            Finally
                S.Close()
            End Try
            MessageBox.Show("Serialização completa.", "Serializando dados", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            MsgBox("Informe o nome do arquivo.", MsgBoxStyle.Critical, "Erro: Nome de arquivo inválido.")
        End If
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        ' Both XML options share the .xml filter, and every branch ends with an "all files" entry
        ' appended.
        If Me.xmlrdb.Checked Or Me.xml1rdb.Checked Then
            Me.sfd.Filter = "XML files (*.xml)|*.xml"
        Else
            If Me.binrdb.Checked Then
                Me.sfd.Filter = "Binary files (*.bin)|*.bin"
            Else
                Me.sfd.Filter = ""
            End If
        End If
        If Me.sfd.Filter <> "" Then
            Me.sfd.Filter = Me.sfd.Filter & "|Todos (*.*)|*.*"
        Else
            Me.sfd.Filter = "Todos (*.*)|*.*"
        End If
        Me.sfd.FilterIndex = 0
        If Me.sfd.ShowDialog = DialogResult.OK Then
            Me.txtArquivo.Text = Me.sfd.FileName
        End If
        ' The button is enabled whatever the dialog returns, so a cancelled dialog still allows
        ' serializing to a name typed by hand.
        Me.btnSerializar.Enabled = True
    End Sub

    Private Sub frmSerializacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.btnSerializar.Enabled = False

    End Sub
End Class
