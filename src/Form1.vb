' Main customer window backed by the SQLite file named in dbpasta. carregadados reads the Cadastro
' table into a DataTable and binds that one table to both ListBox1 and ComboBox1. The selection
' handlers then copy the current row's id, cpf and numero_casa into labels and into the id field.
' Edit and delete actions rely on that id, and delete also relies on the cpf shown in Label5, so a
' customer must be selected before they run. Another handler can email a copy of the database
' file.
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports Spire.Doc
Imports Spire.Doc.Documents
Imports Spire.Doc.Fields


Public Class Form1
    Dim codigo As Integer
    Dim anocod As Integer
    Dim janeiro = 0
    Dim fevereiro = 0
    Dim março = 0
    Dim abril = 0
    Dim maio = 0
    Dim junho = 0
    Dim julho = 0
    Dim agosto = 0
    Dim setembro = 0
    Dim outubro = 0
    Dim novembro = 0
    Dim dezembro = 0
    Dim solicitarmes = ""
    Dim mesatual = Now.Month.ToString
    Dim mespassado = Now.Month.ToString - 1
    Dim mesnomeatual = ""
    Dim anoatual = Now.Year
    Dim anopassado = Now.Year - 1
    ''' <summary>
    ''' Connection string shared by every query in this form; it points at teste.db relative to the
    ''' working directory.
    ''' </summary>
    Public dbpasta = "Data Source=teste.db;Version=3;New=True;Compress=True;"
    Private sConnectionString As String
    ''' <summary>
    ''' Assigning Nothing to an Integer gives 0, so until a row is selected the edit guard sees 0
    ''' and refuses.
    ''' </summary>
    Public id As Integer = Nothing
    Public cpf As String = Nothing
    Public casa As String = Nothing
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form2.ShowDialog()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Label12.Text = "Versão: " & Application.ProductVersion

        carregadados()

    End Sub

    ''' <summary>
    ''' Both branches bind the same DataTable to ListBox1 and ComboBox1 on this form. They therefore
    ''' share one CurrencyManager, and selecting in either control moves the other. If ComboBox2
    ''' holds neither expected text, no rebinding happens and Label11 just shows the old item count.
    ''' </summary>
    Sub carregadados()
        Try
            sConnectionString = dbpasta
            Using sqliteconnect As New SQLiteConnection(sConnectionString)
                sqliteconnect.Open()
                Dim Consulta As String
                If ComboBox2.Text = "Nome" Then
                    Consulta = "Select * From Cadastro order by nome"
                    Dim cmd = New SQLiteDataAdapter(Consulta, sqliteconnect)
                    Dim ds = New DataSet("Cadastro")
                    ' FillSchema runs before Fill so the table gets the source's column types and
                    ' key before rows are loaded.
                    cmd.FillSchema(ds, SchemaType.Source, "Cadastro")
                    cmd.Fill(ds, "Cadastro")
                    ListBox1.DataSource = ds.Tables("Cadastro")
                    ListBox1.DisplayMember = "nome"
                    ListBox1.ValueMember = "id"

                    ComboBox1.DataSource = ds.Tables("Cadastro")
                    ComboBox1.DisplayMember = "nome"
                    ComboBox1.ValueMember = "id"

                    sqliteconnect.Close()
                ElseIf ComboBox2.Text = "Ordem de cadastro" Then
                    Consulta = "Select * From Cadastro order by id"
                    Dim cmd = New SQLiteDataAdapter(Consulta, sqliteconnect)
                    Dim ds = New DataSet("Cadastro")
                    cmd.FillSchema(ds, SchemaType.Source, "Cadastro")
                    cmd.Fill(ds, "Cadastro")
                    ListBox1.DataSource = ds.Tables("Cadastro")
                    ListBox1.DisplayMember = "nome"
                    ListBox1.ValueMember = "id"

                    ComboBox1.DataSource = ds.Tables("Cadastro")
                    ComboBox1.DisplayMember = "nome"
                    ComboBox1.ValueMember = "id"

                    sqliteconnect.Close()
                End If
            End Using
            Label11.Text = ListBox1.Items.Count
        Catch ex As Exception
            ' Compares the full localized exception text, line break included, so any other
            ' wording falls through to the generic error message.
            If ex.Message = "InvalidArgument=Value '0' não é um valor válido para 'SelectedIndex'." & vbCrLf & "Nome do parâmetro: SelectedIndex" Then
                MsgBox("sem clientes no banco de dados, comece a cadastrar agora mesmo!")
            Else
                MsgBox("Erro ao acessar o banco de dados SQLite: " & ex.Message)
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Reads the row from the binding's current position rather than from SelectedItem. The id
    ''' column is read as Long, as SQLite returns 64-bit integers, and is then narrowed into the
    ''' Integer id field.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim cpf As String = Nothing
        ' The locals cpf and casa hide the public fields, so the fields are not updated here.
        Dim casa As String = Nothing
        Dim row As DataRow = Nothing

        If Me.BindingContext(ComboBox1.DataSource).Current IsNot Nothing Then
            row = DirectCast(Me.BindingContext(ComboBox1.DataSource).Current, DataRowView).Row
            id = row.Field(Of Long)("id")
            cpf = row.Field(Of String)("cpf")
            casa = row.Field(Of String)("numero_casa")
        End If
        ' The labels are written even when no row is current, which clears cpf and casa and leaves
        ' the previous id showing.
        Label7.Text = id
        Label5.Text = cpf
        Label6.Text = casa

    End Sub

    ''' <summary>
    ''' There is no Handles clause here, so a click reaches this code only if it is attached
    ''' elsewhere. Choosing No does nothing.
    ''' </summary>
    Private Sub Button4_Click_1(sender As Object, e As EventArgs)

        Dim result As DialogResult = MessageBox.Show("So aperte sim quando tiver gravado os dados de relogio do mes atual", "Tem certeza?", MessageBoxButtons.YesNo)
        If result = DialogResult.No Then

        ElseIf result = DialogResult.Yes Then


            Dim mailClient As New Net.Mail.SmtpClient
            Dim msg As Net.Mail.MailMessage = New Net.Mail.MailMessage


            mailClient.UseDefaultCredentials = False
            ' Port 587 with EnableSsl means the client upgrades the connection with STARTTLS
            ' before authenticating.
            mailClient.Credentials = New Net.NetworkCredential("remetente.backup@mail.example", "SENHA_AQUI")
            mailClient.Port = 587
            mailClient.EnableSsl = True
            mailClient.Host = "smtp.gmail.com"
            msg = New Net.Mail.MailMessage
            msg.From = New Net.Mail.MailAddress("backup@mail.example")
            msg.To.Add("backup@mail.example")
            Clipboard.SetDataObject("")

            ' The overwrite flag is not passed, so CopyFile throws if banco.db is already there.
            ' Nothing here catches that, nor a send failure.
            My.Computer.FileSystem.CopyFile("teste.db",
                          "banco.db")
            ' The message carries a copy of the database instead of teste.db itself, which stays
            ' open for the application's connections.
            msg.Attachments.Add(New Net.Mail.Attachment("banco.db"))

            'Define the subject.
            msg.Subject = "Email Sending"

            'Define Is Body into HTML value as False 
            msg.IsBodyHtml = False

            'define email body
            msg.Body = "teste"

            'Send Email
            mailClient.Send(msg)
            MsgBox("banco de dados entregue")

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the ComboBox1 handler; the two controls share a binding, so both handlers run for a
    ''' single selection change.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim casa As String = Nothing
        Dim row As DataRow = Nothing
        Dim cpf As String = Nothing
        If Me.BindingContext(ListBox1.DataSource).Current IsNot Nothing Then
            row = DirectCast(Me.BindingContext(ListBox1.DataSource).Current, DataRowView).Row
            cpf = row.Field(Of String)("cpf")
            id = row.Field(Of Long)("id")
            casa = row.Field(Of String)("numero_casa")
        End If
        Label5.Text = cpf
        Label7.Text = id
        Label6.Text = casa
    End Sub


    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        carregadados()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form5.ShowDialog()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub RelatorioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatorioToolStripMenuItem.Click
        Form6.ShowDialog()
    End Sub

    ''' <summary>
    ''' The id &gt; 0 check is the only guard; the edit form presumably relies on the id this form
    ''' holds.
    ''' </summary>
    Private Sub AlterarDadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlterarDadosToolStripMenuItem.Click
        If id > 0 Then
            Form3.ShowDialog()
        Else
            MsgBox("Selecione um Cliente para alterar os dados")
        End If

    End Sub

    ''' <summary>
    ''' Two confirmations are required: Yes in the dialog, then typing the exact literal compared
    ''' below. Whatever the outcome, carregadados runs at the end to refresh both bound controls.
    ''' </summary>
    Private Sub ExcluirClientesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcluirClientesToolStripMenuItem.Click


        Dim result As DialogResult
        result = MessageBox.Show("Tem certeza que quer APAGAR esse cliente?", "Tem certeza?", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then

            Dim autentificacao = InputBox("PARA CONFIRMAR A EXCLUSÃO, DIGITE 12345", "ATENÇÃO")
            If autentificacao = "12345" Then
                Try
                    Dim sqliteconnect = New SQLiteConnection
                    sqliteconnect.ConnectionString = dbpasta
                    sqliteconnect.Open()
                    Dim Delete_db = sqliteconnect.CreateCommand
                    ' id is an Integer, so concatenating it cannot inject text into the statement.
                    Delete_db.CommandText = "DELETE FROM Cadastro WHERE id = " & id
                    Delete_db.ExecuteNonQuery()
                    ' A per-customer table named after the cpf in Label5 is dropped as well.
                    ' Quotes are doubled to keep the name inside its quoted identifier, for
                    ' example 12'3 becomes '12''3'. IF EXISTS keeps this from failing when no such
                    ' table exists.
                    Delete_db.CommandText = "DROP TABLE IF EXISTS '" & Label5.Text.Replace("'", "''") & "'"
                    Delete_db.ExecuteNonQuery()
                    Delete_db.Dispose()
                    sqliteconnect.Close()
                    MsgBox("Cliente excluído com sucesso.")
                Catch ex As Exception
                    MsgBox("Erro ao acessar o SQLite: " & ex.Message)
                End Try
            Else
                MessageBox.Show("O CLIENTE NÃO PÔDE SER EXCLUIDO", "NUMEROS INVALIDOS")

            End If
        End If
        carregadados()
    End Sub

    ''' <summary>
    ''' Runs on every tick of licence_check; calling Show on the pix form when it is already open
    ''' just leaves it visible.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles licence_check.Tick
        pix.Show()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Form6.ShowDialog()

    End Sub
End Class
