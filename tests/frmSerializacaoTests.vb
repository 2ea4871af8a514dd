''' <summary>
''' Drives frmSerializacao through its buttons, with Clicar answering the modal dialog each click
''' opens and returning its caption, then checks the form's controls and the file written. xUnit
''' builds a new instance per test, so each test gets a fresh shown form and its own random
''' temporary folder, which Dispose deletes with everything written into it.
''' </summary>
Public Class frmSerializacaoTests
    Implements IDisposable

    Private ReadOnly form As New frmSerializacao()
    Private ReadOnly pasta As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName

    Public Sub New()
        ' Set before the form is shown or clicked, since each OleDbDataAdapter loads the script
        ' this variable names when constructed.
        Environment.SetEnvironmentVariable("JET_DATA_SOURCE", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Northwind.sql"))
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        IO.Directory.Delete(pasta, True)
    End Sub

    <Fact>
    Public Sub AoAbrirXmlEstaEscolhidoESerializarDesabilitado()
        Assert.True(form.xmlrdb.Checked)
        Assert.False(form.btnSerializar.Enabled)
    End Sub

    <Fact>
    Public Sub SalvarArquivoEmPoeONomeEHabilitaSerializar()
        Dim arquivo As String = IO.Path.Combine(pasta, "pedidos.bin")
        ' The option is picked before saving because the save dialog's filter is expected to
        ' follow the checked option.
        form.binrdb.Checked = True
        Clicar(form.btnSalvar, arquivo)
        Assert.Equal("Binary files (*.bin)|*.bin|Todos (*.*)|*.*", form.sfd.Filter)
        Assert.Equal(arquivo, form.txtArquivo.Text)
        Assert.True(form.btnSerializar.Enabled)
    End Sub

    <Theory>
    <InlineData("xmlrdb")>
    <InlineData("xml1rdb")>
    <InlineData("binrdb")>
    Public Sub SerializarGravaAsDuasTabelasEARelacao(ByVal opcao As String)
        CType(form.GroupBox1.Controls(opcao), RadioButton).Checked = True
        ' The name has no extension, and the file is later opened through txtArquivo.Text, so the
        ' read follows whatever name the form kept.
        Clicar(form.btnSalvar, IO.Path.Combine(pasta, "pedidos"))
        Assert.Equal("Serializando dados", Clicar(form.btnSerializar))

        Dim lido As New DataSet()
        Using S As IO.Stream = IO.File.OpenRead(form.txtArquivo.Text)
            ' Each option is read back with its matching reader: DataSet.ReadXml, XmlSerializer or
            ' BinaryFormatter.
            Select Case opcao
                Case "xmlrdb" : lido.ReadXml(S)
                Case "xml1rdb" : lido = New Xml.Serialization.XmlSerializer(GetType(DataSet)).Deserialize(S)
                Case "binrdb" : lido = New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(S)
            End Select
        End Using
        ' The script's data gives 4 orders and 10 details, the first order owning 3 of them
        ' through the named relation.
        Assert.Equal(4, lido.Tables("Orders").Rows.Count)
        Assert.Equal(10, lido.Tables("OrderDetails").Rows.Count)
        Assert.Equal(3, lido.Tables("Orders").Rows(0).GetChildRows("Orders_OrderDetails_Relation").Length)
        Assert.Equal("Orders", form.dbgSerializa.DataMember)
    End Sub

    <Fact>
    Public Sub SerializarSemNomeDeArquivoAvisaENaoCarrega()
        Clicar(form.btnSalvar)
        Assert.Equal("Erro: Nome de arquivo inválido.", Clicar(form.btnSerializar))
        Assert.Null(form.dbgSerializa.DataSource)
    End Sub

    <Fact>
    Public Sub SerializarSemTipoAvisaELiberaOArquivo()
        ' Tab and Space reach the hidden RadioButton7, and then none of the three options is checked.
        form.RadioButton7.Checked = True
        Clicar(form.btnSalvar, IO.Path.Combine(pasta, "pedidos.xml"))
        Assert.Equal("Erro: tipo de serialização indefinida", Clicar(form.btnSerializar))
        ' Opening for write succeeds only if the form no longer holds the file open after the
        ' error.
        IO.File.Open(form.txtArquivo.Text, IO.FileMode.Open, IO.FileAccess.Write).Close()
    End Sub

    <Fact>
    Public Sub SerializarEmPastaInexistenteMostraOErroComOGridCarregado()
        Dim arquivo As String = IO.Path.Combine(pasta, "nao existe", "pedidos.xml")
        Clicar(form.btnSalvar, arquivo)
        Assert.Equal("Serializando dados", Clicar(form.btnSerializar))
        Assert.Equal("Orders", form.dbgSerializa.DataMember)
        ' The grid is loaded even though writing into a missing folder failed.
        Assert.False(IO.File.Exists(arquivo))
    End Sub
End Class
