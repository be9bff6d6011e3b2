Imports Gerenciador_de_agua.My.MyProject

''' <summary>
''' Resident tests across Form1, Form2 and Form3: listing, registration, CPF and name rules, edits
''' and deletion, each against teste.db in a new folder.
''' </summary>
Public Class MoradoresTests
    Inherits Apoio

    <Test>
    Public Sub Lista_por_nome_ou_ordem_de_cadastro_e_mostra_o_selecionado()
        Morador("Zeca Souza", "111.444.777-35")
        Morador("Ana Lima", "529.982.247-25")
        Dim principal = AbrirForm1()
        ' nomes is a function, so each call reads the list as it stands at that moment.
        Dim nomes = Function() principal.ListBox1.Items.Cast(Of DataRowView)().Select(Function(l) l("nome")).ToArray()

        ' The default order is by name. Label11 counts residents and Label12 shows the version.
        Assert.That(nomes(), Iz.EqualTo({"Ana Lima", "Zeca Souza"}))
        Assert.That(principal.Label11.Text, Iz.EqualTo("2"))
        Assert.That(principal.Label12.Text, Iz.EqualTo("Versão: 1.0.0.0"))
        ' Registration order puts the resident inserted first at the top.
        principal.ComboBox2.Text = "Ordem de cadastro"
        Assert.That(nomes(), Iz.EqualTo({"Zeca Souza", "Ana Lima"}))

        ' Index 1 shows the second registered resident: id 2, its CPF, and house 7, which Morador
        ' writes.
        principal.ComboBox1.SelectedIndex = 1
        Assert.That({principal.Label7.Text, principal.Label5.Text, principal.Label6.Text}, Iz.EqualTo({"2", "529.982.247-25", "7"}))
    End Sub

    ''' <summary>Registers through Form2; each CPF after the first is typed anew in the same form, as after a refusal.</summary>
    Private Sub Cadastrar(nome As String, ParamArray cpfs() As String)
        Dim passos As New List(Of Passo) From {
            Em(Of Gerenciador_de_agua.Form2)(
                Sub(cadastro)
                    ' Teclar goes through KeyPress, so the form's input filters and formatting
                    ' apply to the name, house number and reading.
                    Teclar(cadastro.TextBox1, nome)
                    Teclar(cadastro.TextBox3, "12")
                    Teclar(cadastro.TextBox4, "340")
                End Sub)}
        For Each cpf In cpfs
            passos.Add(Em(Of Gerenciador_de_agua.Form2)(
                Sub(cadastro)
                    ' Button1 is clicked before each CPF is typed. The next step waits until
                    ' Button2 is enabled before clicking it.
                    cadastro.Button1.PerformClick()
                    Teclar(cadastro.TextBox2, cpf)
                End Sub))
            passos.Add(Em(Of Gerenciador_de_agua.Form2)(Sub(cadastro) cadastro.Button2.PerformClick(), Function(cadastro) cadastro.Button2.Enabled))
            ' Each save attempt shows one message box, answered OK.
            passos.Add(Responde(DialogResult.OK))
        Next
        passos.Add(Em(Of Gerenciador_de_agua.Form2)(Sub(cadastro) cadastro.Close()))
        ' Form2 is opened from Form1's Button1.
        Responder(Sub() AbrirForm1().Button1.PerformClick(), passos.ToArray())
    End Sub

    <Test>
    Public Sub Cadastrar_grava_o_morador_e_a_leitura_do_mes_passado()
        ' Only digits are typed; the form formats them, as the cadastro row shows.
        Cadastrar("jose batista", "52998224725")

        Assert.That(Mensagens.Last, Iz.EqualTo("O cadastro foi concluido com sucesso!"))
        ' The list shows the name with each word capitalised.
        Assert.That(Forms.Form1.ListBox1.GetItemText(Forms.Form1.ListBox1.Items(0)), Iz.EqualTo("Jose Batista"))
        Assert.That(Sql("SELECT cpf || '/' || numero_casa FROM cadastro"), Iz.EqualTo("529.982.247-25/12"))
        ' In janeiro the month before is dezembro of the year before.
        Dim mespassado = Forms.Form2.ComboBox1.Items((Now.Month + 10) Mod 12)
        ' Now.Month is 1-based and the items are 0-based. For example, March gives (3 + 10) Mod 12
        ' = 1, which is fevereiro.
        Assert.That(Sql("SELECT """ & mespassado & """ FROM '529.982.247-25' WHERE ano = @p0", If(Now.Month = 1, Now.Year - 1, Now.Year)), Iz.EqualTo("340"))
    End Sub

    <Test>
    Public Sub CPF_repetido_e_recusado()
        Morador("Ana Lima", "529.982.247-25")
        ' The first CPF already belongs to the seeded resident and is refused. The second is then
        ' typed into the same form and saved.
        Cadastrar("jose batista", "52998224725", "11144477735")

        ' The refusal leaves no lock behind: the next CPF is saved at once.
        Assert.That(Mensagens, Iz.EqualTo({"CPF ja cadastrado no sistema", "O cadastro foi concluido com sucesso!"}))
        ' The seeded resident plus the one just saved.
        Assert.That(Sql("SELECT count(*) FROM cadastro"), Iz.EqualTo(2))
    End Sub

    <Test>
    Public Sub Alterar_dados_grava_e_renomeia_a_tabela()
        Morador("Ana Lima", "529.982.247-25")
        Dim principal = AbrirForm1("Ana Lima")
        ' Form3 takes a new name and CPF. The confirmation is answered Yes and the result OK.
        Responder(Sub() principal.AlterarDadosToolStripMenuItem.PerformClick(),
            Em(Of Gerenciador_de_agua.Form3)(
                Sub(alterar)
                    alterar.TextBox1.Text = "Ana Lima Costa"
                    alterar.TextBox2.Text = "111.444.777-35"
                    alterar.Button1.PerformClick()
                End Sub),
            Responde(DialogResult.Yes),
            Responde(DialogResult.OK))

        Assert.That(Mensagens.Last, Iz.EqualTo("Dados alterados com sucesso."))
        Assert.That(principal.ListBox1.Text, Iz.EqualTo("Ana Lima Costa"))
        Assert.That(principal.Label5.Text, Iz.EqualTo("111.444.777-35"))
        ' The resident's table now exists under the new CPF.
        Assert.That(Sql("SELECT count(*) FROM sqlite_master WHERE name = '111.444.777-35'"), Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub Alterar_recusa_CPF_invalido_e_desfaz_o_que_a_tabela_impede()
        Morador("Ana Lima", "529.982.247-25")
        Morador("Zeca Souza", "123.456.789-09")
        ' A table already named after the target CPF makes the rename fail, even though cadastro
        ' would accept that CPF.
        Sql("CREATE TABLE '111.444.777-35' (ano INTEGER)")
        Responder(Sub() AbrirForm1("Ana Lima").AlterarDadosToolStripMenuItem.PerformClick(),
            Em(Of Gerenciador_de_agua.Form3)(
                Sub(alterar)
                    ' A wrong check digit is refused before any confirmation is asked.
                    alterar.TextBox2.Text = "111.444.777-36"
                    alterar.Button1.PerformClick()
                End Sub),
            Responde(DialogResult.OK),
            Em(Of Gerenciador_de_agua.Form3)(
                Sub(alterar)
                    ' Fourteen backspaces clear the 14-character formatted CPF. The 11 digits
                    ' typed after that are formatted again.
                    Teclar(alterar.TextBox2, New String(ControlChars.Back, 14) & "11144477735")
                    alterar.Button1.PerformClick()
                End Sub),
            Responde(DialogResult.Yes),
            Responde(DialogResult.OK),
            Em(Of Gerenciador_de_agua.Form3)(
                Sub(alterar)
                    ' The second resident's CPF is already in cadastro, so the UNIQUE constraint
                    ' on cadastro.cpf fails.
                    alterar.TextBox2.Text = "123.456.789-09"
                    alterar.Button1.PerformClick()
                End Sub),
            Responde(DialogResult.Yes),
            Responde(DialogResult.OK),
            Em(Of Gerenciador_de_agua.Form3)(
                Sub(alterar)
                    ' Keeping the resident's own CPF and changing only the house number succeeds.
                    alterar.TextBox2.Text = "529.982.247-25"
                    alterar.TextBox3.Text = "8"
                    alterar.Button1.PerformClick()
                End Sub),
            Responde(DialogResult.Yes),
            Responde(DialogResult.OK))

        Assert.That(Mensagens, Iz.EqualTo({"CPF invalido, verifique o numero e digite novamente", "Tem certeza que quer alterar os dados?", "Erro ao acessar o SQLite: SQL logic error" & vbLf & "there is already another table or index with this name: 111.444.777-35",
                                           "Tem certeza que quer alterar os dados?", "Erro ao acessar o SQLite: constraint failed" & vbLf & "UNIQUE constraint failed: cadastro.cpf",
                                           "Tem certeza que quer alterar os dados?", "Dados alterados com sucesso."}))
        ' After both failures, the CPF is still the original one and only the house number
        ' changed.
        Assert.That(Sql("SELECT cpf || '/' || numero_casa FROM cadastro WHERE nome = 'Ana Lima'"), Iz.EqualTo("529.982.247-25/8"))
        ' The table still has its original name.
        Assert.That(Sql("SELECT count(*) FROM sqlite_master WHERE name = '529.982.247-25'"), Iz.EqualTo(1))
    End Sub

    ''' <summary>
    ''' Deleting asks for confirmation and then for a code in an input box. Only 12345 removes the
    ''' resident and their table.
    ''' </summary>
    <TestCase("12345", 0)>
    <TestCase("54321", 1)>
    Public Sub Excluir_so_com_o_codigo_12345(codigo As String, restantes As Integer)
        Morador("Ana Lima", "529.982.247-25")
        Morador("Zeca Souza", "111.444.777-35")
        Dim principal = AbrirForm1("Ana Lima")
        Responder(Sub() principal.ExcluirClientesToolStripMenuItem.PerformClick(),
                  Responde(DialogResult.Yes), Digita(codigo), Responde(DialogResult.OK))

        Assert.That(Mensagens.Last, Iz.EqualTo(If(restantes = 0, "Cliente excluído com sucesso.", "O CLIENTE NÃO PÔDE SER EXCLUIDO")))
        ' Label11 counts the residents left, including the second one.
        Assert.That(principal.Label11.Text, Iz.EqualTo(CStr(1 + restantes)))
        Assert.That(Sql("SELECT count(*) FROM sqlite_master WHERE name = '529.982.247-25'"), Iz.EqualTo(restantes))
    End Sub

    <Test>
    Public Sub Regras_do_cadastro_CPF_e_nome()
        Dim cadastro = Forms.Form2
        cadastro.Show()
        ' KeyPress drops the letter, and the 11 digits are formatted as they are typed.
        Teclar(cadastro.TextBox2, "123a45678909")
        Assert.That(cadastro.TextBox2.Text, Iz.EqualTo("123.456.789-09"))
        ' Each backspace removes one character, so fourteen empty the formatted CPF.
        Teclar(cadastro.TextBox2, New String(ControlChars.Back, 14))
        Assert.That(cadastro.TextBox2.Text, Iz.Empty)

        ' Leaving TextBox2 validates it: a valid CPF passes silently, a wrong check digit gives
        ' the invalid message, and a short one gives the format message.
        For Each cpf In {"123.456.789-09", "123.456.789-08", "123.456.789"}
            cadastro.TextBox2.Text = cpf
            Responder(Sub() Evento(cadastro.TextBox2, "OnLeave"))
        Next
        Assert.That(Mensagens, Iz.EqualTo({"CPF invalido, verifique o numero e digite novamente", "Informe um valor válido para CPF.(Formato: 999.999.999-99"}))

        ' Leading and doubled spaces are dropped and each word is capitalised.
        Teclar(cadastro.TextBox1, " maria  da silva")
        Assert.That(cadastro.TextBox1.Text, Iz.EqualTo("Maria Da Silva"))
    End Sub
End Class
