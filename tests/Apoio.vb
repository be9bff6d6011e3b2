Imports System.Data.SQLite
Imports System.Reflection
Imports Gerenciador_de_agua.My.MyProject

''' <summary>
''' Each test runs in a new working folder (teste.db, status.txt, pix.txt, data\) and ends with
''' every default form disposed, so the next test gets new ones.
''' </summary>
Public MustInherit Class Apoio
    Protected Mensagens As New List(Of String)

    <SetUp>
    Public Sub NovaPasta()
        Dim pasta = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(pasta, "data"))
        Environment.CurrentDirectory = pasta
        Mensagens.Clear()
    End Sub

    <TearDown>
    Public Sub FecharFormularios()
        For Each formulario In Forms.GetType().GetProperties()
            formulario.SetValue(Forms, Nothing)
        Next
        ' Takes the quit that Application.Exit leaves, so that the next dialog's loop runs.
        Application.DoEvents()
    End Sub

    Protected Class Passo
        Public Pronto As Func(Of Form, Boolean)
        Public Acao As Action(Of Form)
    End Class

    ''' <summary>
    ''' Runs acao and takes the steps, in order, on the dialogs that it opens. A message box that
    ''' no step expects is answered OK and its text kept; after 30 s the dialogs are closed, so
    ''' that no test hangs.
    ''' </summary>
    Protected Sub Responder(acao As Action, ParamArray passos() As Passo)
        Dim fila As New Queue(Of Passo)(passos)
        Dim respondidas As New HashSet(Of Form)
        Dim relogio As New Timer With {.Interval = 50}
        Dim limite = Now.AddSeconds(30)
        AddHandler relogio.Tick,
            Sub()
                Dim ultimo = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso Not respondidas.Contains(f))
                If ultimo Is Nothing Then Return
                If Now > limite Then ultimo.Close() : Return
                Dim passo = If(fila.Count > 0 AndAlso fila.Peek().Pronto(ultimo), fila.Dequeue(),
                               If(ultimo.GetType().Name = "MessageBoxForm", Responde(DialogResult.OK), Nothing))
                If passo Is Nothing Then Return
                ' Message and input boxes are answered once; the step runs outside the tick, since
                ' a timer doesn't tick again while its handler waits on a dialog.
                If ultimo.GetType().Assembly Is GetType(Form).Assembly Then respondidas.Add(ultimo)
                ultimo.BeginInvoke(Sub() passo.Acao(ultimo))
            End Sub
        relogio.Start()
        Try
            acao()
        Finally
            relogio.Dispose()
        End Try
        Assert.That(fila, Iz.Empty, "passos que não foram dados" & String.Join("|", Mensagens))
    End Sub

    ''' <summary>A step on the form T, taken once pronto holds.</summary>
    Protected Shared Function Em(Of T As Form)(acao As Action(Of T), Optional pronto As Func(Of T, Boolean) = Nothing) As Passo
        Return New Passo With {
            .Pronto = Function(f) TypeOf f Is T AndAlso (pronto Is Nothing OrElse pronto(DirectCast(f, T))),
            .Acao = Sub(f) acao(DirectCast(f, T))}
    End Function

    ''' <summary>Answers a message box, keeping its text in Mensagens.</summary>
    Protected Function Responde(resposta As DialogResult) As Passo
        Return New Passo With {
            .Pronto = Function(f) f.GetType().Name = "MessageBoxForm",
            .Acao = Sub(f)
                        Mensagens.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                        f.DialogResult = resposta
                    End Sub}
    End Function

    ''' <summary>Types the text into an input box and confirms it.</summary>
    Protected Shared Function Digita(texto As String) As Passo
        Return New Passo With {
            .Pronto = Function(f) f.GetType() Is GetType(Form),
            .Acao = Sub(f)
                        f.Controls.OfType(Of TextBox)().First().Text = texto
                        f.DialogResult = DialogResult.OK
                    End Sub}
    End Function

    ''' <summary>Raises a control's or a timer's event as Windows Forms does (OnClick, OnLeave, OnTick...).</summary>
    Protected Shared Sub Evento(alvo As Object, metodo As String, Optional args As EventArgs = Nothing)
        alvo.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(alvo, {If(args, EventArgs.Empty)})
    End Sub

    ''' <summary>Types each character as a key press: the form's KeyPress handler runs first; ControlChars.Back erases the last one.</summary>
    Protected Shared Sub Teclar(caixa As TextBox, texto As String)
        For Each tecla In texto
            Dim args As New KeyPressEventArgs(tecla)
            Evento(caixa, "OnKeyPress", args)
            If args.Handled Then Continue For
            If tecla = ControlChars.Back Then caixa.Text = caixa.Text.Remove(caixa.TextLength - 1) Else caixa.AppendText(tecla)
        Next
    End Sub

    Protected Shared Function Sql(comando As String, ParamArray valores() As Object) As Object
        Using conexao As New SQLiteConnection("Data Source=teste.db")
            conexao.Open()
            Using cmd = conexao.CreateCommand()
                cmd.CommandText = comando
                For i = 0 To valores.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, valores(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Registers a resident as Form2 does: a row in cadastro and a table named after the CPF.</summary>
    Protected Shared Sub Morador(nome As String, cpf As String)
        Sql("CREATE TABLE IF NOT EXISTS cadastro ('id' INTEGER, nome TEXT, cpf TEXT UNIQUE, numero_casa TEXT, PRIMARY KEY('id'))")
        Sql("INSERT INTO cadastro(nome, cpf, numero_casa) VALUES (@p0, @p1, @p2)", nome, cpf, "7")
        Sql("CREATE TABLE '" & cpf & "' ('ano' INTEGER,janeiro TEXT ,fevereiro TEXT,março TEXT,abril TEXT,maio TEXT,junho TEXT,julho TEXT,agosto TEXT,setembro TEXT,outubro TEXT,novembro TEXT,dezembro TEXT,PRIMARY KEY('ano'))")
    End Sub

    ''' <summary>Opens Form1 directly, behind the licence gate, and selects the resident by name.</summary>
    Protected Shared Function AbrirForm1(Optional nome As String = Nothing) As Gerenciador_de_agua.Form1
        Dim principal = Forms.Form1
        principal.Show()
        If nome IsNot Nothing Then principal.ListBox1.SelectedIndex = principal.ListBox1.FindStringExact(nome)
        Return principal
    End Function
End Class
