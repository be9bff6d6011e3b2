' Edits one registration record stored in SQLite and keeps a table named after its CPF in step
' with it. On load, the form reads the row whose id Form1 exposes and fills the name, CPF and
' house-number boxes. The CPF box is masked while typing and checked against the CPF check-digit
' rule when the user leaves it and before saving. Saving asks for confirmation, then updates the
' row in a transaction. If the CPF differs from Form1.Label5, the same transaction also renames
' the old-CPF table; Form1 then reloads its data and this form closes.
Imports System.Data.SQLite
Imports System.Globalization

Public Class Form3
    ''' <summary>
    ''' Key of the record being edited, copied from Form1.id at load and reused as the WHERE id of
    ''' the UPDATE.
    ''' </summary>
    Dim codigo As Integer
    Dim anocod As Integer

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Form1.id must be set before this form opens, since the record is fetched only here.
        codigo = Form1.id
        buscaregistro(codigo)
    End Sub
    ''' <summary>
    ''' Takes the masked "999.999.999-99" form, cuts out the dots and dash at fixed positions to get
    ''' 11 digits, then recomputes both check digits.
    ''' </summary>
    Private Function ValidaCPF(ByVal CPF As String) As Boolean
        CPF = (CPF.Trim)
        Dim x, DV1, DV1_res As Integer
        For x = 0 To (TextBox2.TextLength - 1) ' Verifica se o CPF tem 14 caracteres
            If Not CPF.Length = 14 Or TextBox2.Text(x).Equals(CPF) Then Return False
        Next
        'Obtem somente os numeros do CPF para a validação
        CPF = CPF.Substring(0, 3) & CPF.Substring(4, 3) & CPF.Substring(8, 3) & CPF.Substring(12)
        ' Pass y=0 weights digits 0..8 by 10 down to 2 to derive the tenth digit; pass y=1 weights
        ' digits 0..9 by 11 down to 2 to derive the eleventh.
        For y As Integer = 0 To 1  ' Estrutura de cálculo e validação dos dígitos verificadores do CPF.
            DV1 = 0
            For x = 0 To (8 + y)
                DV1 = DV1 + Val(CPF.Substring(x, 1)) * ((10 + y) - x)
            Next
            ' DV1 - Int(DV1/11)*11 is DV1 mod 11. For 123.456.789-09 the first sum is 210, 210 mod
            ' 11 = 1 and 11-1 = 10, which the next line turns into 0; the second sum is 255,
            ' giving 11-2 = 9.
            DV1_res = 11 - (DV1 - (Int(DV1 / 11) * 11))
            If DV1_res = 10 Or DV1_res = 11 Then DV1_res = 0
            ' Either digit mismatching fails the whole CPF; both must match to reach True.
            If DV1_res <> Val(CPF.Substring(9 + y, 1)) Then
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Runs from KeyPress, before the typed character reaches the box, so at 3, 7 or 11 characters
    ''' the separator goes in first: "123" plus a typed 4 becomes "123.4".
    ''' </summary>
    Private Sub formatacpf(txtTexto As Object)
        'Formata campo CPF
        If Len(txtTexto.Text) = 3 Then
            txtTexto.Text = txtTexto.Text & "."
            ' Moves the caret past the separator so the pending keystroke is inserted after it.
            txtTexto.SelectionStart = Len(txtTexto.Text) + 1
        ElseIf Len(txtTexto.Text) = 7 Then
            txtTexto.Text = txtTexto.Text & "."
            txtTexto.SelectionStart = Len(txtTexto.Text) + 1
        ElseIf Len(txtTexto.Text) = 11 Then
            txtTexto.Text = txtTexto.Text & "-"
            txtTexto.SelectionStart = Len(txtTexto.Text) + 1
        End If
    End Sub
    ''' <summary>
    ''' Fills the three boxes from the row with the given id; if no row matches, they keep their
    ''' current text, and any error is only reported while the form stays open.
    ''' </summary>
    Private Sub buscaregistro(id As Integer)
        Try
            Using connection As SQLiteConnection = New SQLiteConnection()
                ' Define o caminho do arquivo de banco de dados SQLite 
                connection.ConnectionString = Form1.dbpasta

                ' Abre a conexão com o SQLite
                connection.Open()

                ' Cria um comando para executar uma consulta
                Dim command As SQLiteCommand = connection.CreateCommand()
                command.CommandText = "SELECT * FROM cadastro WHERE id = " & id
                ' Executa a consulta
                Dim reader As SQLiteDataReader = command.ExecuteReader()
                ' Lê os resultados da consulta
                While reader.Read()
                    ' Values come back as Object and are converted to text on assignment, so a
                    ' NULL column throws and lands in the Catch.
                    TextBox1.Text = reader("nome")
                    TextBox2.Text = reader("cpf")
                    TextBox3.Text = reader("numero_casa")

                End While
                ' Fecha o comando e a conexão com o SQLite
                reader.Close()
                command.Dispose()
                connection.Close()
            End Using
        Catch ex As Exception
            ' Exibe uma mensagem de erro se ocorrer alguma exceção
            MsgBox("Erro ao acessar o SQLite: " & ex.Message)
        End Try


    End Sub
    Dim janeiro As Object = 0
    Dim fevereiro As Object = 0
    Dim março As Object = 0
    Dim abril As Object = 0
    Dim maio As Object = 0
    Dim junho As Object = 0
    Dim julho As Object = 0
    Dim agosto As Object = 0
    Dim setembro As Object = 0
    Dim outubro As Object = 0
    Dim novembro As Object = 0
    Dim dezembro As Object = 0
    Private solicitarmes As Object = ""
    ''' <summary>
    ''' Evaluated once, when the form instance is created, so it does not follow the clock
    ''' afterwards.
    ''' </summary>
    Private mesatual As Object = Now().Month.ToString
    Private mespassado As Object = (Now().Month.ToString) - 1
    Private mesnomeatual As Object = ""
    Private anoatual As Object = Now().Year
    Private anopassado As Object = (Now().Year) - 1
    ''' <summary>
    ''' Maps the current month number to its lowercase Portuguese name and stores it in
    ''' mesnomeatual; the month text is compared with integers through late-bound conversion.
    ''' </summary>
    Private Function mesatualn() As Object
        Dim mesn = Now().Month.ToString
        If mesn = 12 Then
            mesnomeatual = "dezembro"
        ElseIf mesn = 1 Then
            mesnomeatual = "janeiro"

        ElseIf mesn = 2 Then
            mesnomeatual = "fevereiro"

        ElseIf mesn = 3 Then
            mesnomeatual = "março"

        ElseIf mesn = 4 Then
            mesnomeatual = "abril"

        ElseIf mesn = 5 Then
            mesnomeatual = "maio"

        ElseIf mesn = 6 Then
            mesnomeatual = "junho"

        ElseIf mesn = 7 Then
            mesnomeatual = "julho"

        ElseIf mesn = 8 Then
            mesnomeatual = "agosto"

        ElseIf mesn = 9 Then
            mesnomeatual = "setembro"

        ElseIf mesn = 10 Then
            mesnomeatual = "outubro"

        ElseIf mesn = 11 Then
            mesnomeatual = "novembro"

        End If
    End Function
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A new CPF names the billing table, so it must be valid before it is saved.
        If TextBox2.Text <> Form1.Label5.Text AndAlso (TextBox2.Text.Length <> TextBox2.MaxLength OrElse Not ValidaCPF(TextBox2.Text)) Then
            MsgBox("CPF invalido, verifique o numero e digite novamente")
            Exit Sub
        End If
        Dim resposta = MessageBox.Show("Tem certeza que quer alterar os dados?", "Tem certeza?", MessageBoxButtons.YesNo)
        If resposta = DialogResult.No Then
            Exit Sub
        ElseIf resposta = DialogResult.Yes Then
            Try
                Using connection As SQLiteConnection = New SQLiteConnection()
                    ' Define o caminho do arquivo de banco de dados SQLite 
                    connection.ConnectionString = Form1.dbpasta

                    ' Abre a conexão com o SQLite
                    connection.Open()
                    ' The UPDATE and the rename stand or fall together: until Commit, leaving this
                    ' Using undoes both.
                    Using transacao = connection.BeginTransaction()

                        ' Cria um comando para executar uma consulta
                        Dim command As SQLiteCommand = connection.CreateCommand()
                        command.CommandText = "UPDATE Cadastro SET nome = @nome, cpf =  @cpf, numero_casa =  @numero_casa WHERE id = @id"
                        command.Parameters.AddWithValue("@nome", TextBox1.Text)
                        command.Parameters.AddWithValue("@cpf", TextBox2.Text)
                        command.Parameters.AddWithValue("@numero_casa", TextBox3.Text)
                        ' codigo ties the update to the record loaded in Form3_Load.
                        command.Parameters.AddWithValue("@id", codigo)
                        command.ExecuteNonQuery()

                        ' Form1.Label5 holds the CPF the record had before editing; the table
                        ' named after it is renamed only when the CPF text changed.
                        If TextBox2.Text <> Form1.Label5.Text Then
                            command.Parameters.Clear()
                            ' Doubling single quotes keeps each CPF a valid quoted SQLite
                            ' identifier inside the statement.
                            command.CommandText = "ALTER TABLE '" & Form1.Label5.Text.Replace("'", "''") & "' RENAME TO '" & TextBox2.Text.Replace("'", "''") & "'"
                            command.ExecuteNonQuery()
                        End If
                        transacao.Commit()

                        ' Fecha o comando e a conexão com o SQLite
                        command.Dispose()
                    End Using
                    connection.Close()
                End Using
                MsgBox("Dados alterados com sucesso.")
                ' Reached only after the commit succeeds; on failure, the form stays open with the
                ' user's edits.
                Form1.carregadados()
                Me.Close()
            Catch ex As Exception
                ' Exibe uma mensagem de erro se ocorrer alguma exceção
                MsgBox("Erro ao acessar o SQLite: " & ex.Message)
            End Try
        End If
    End Sub
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Only digits, '.' and backspace are accepted; every other key is swallowed.
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or
        e.KeyChar = "." Or
        Asc(e.KeyChar) = Keys.Back)
        ' Any key other than backspace, accepted or not, runs the mask.
        If Asc(e.KeyChar) <> Keys.Back Then formatacpf(TextBox2)
    End Sub
    ''' <summary>
    ''' An empty box is left alone; otherwise, a wrong length or bad check digits only produce a
    ''' warning, and focus still moves on.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        If TextBox2.Text <> "" Then
            If TextBox2.Text = String.Empty OrElse TextBox2.Text.Length <> TextBox2.MaxLength Then
                MsgBox("Informe um valor válido para CPF.(Formato: 999.999.999-99", MsgBoxStyle.Critical)
            Else
                If Not ValidaCPF(TextBox2.Text) Then
                    MsgBox("CPF invalido, verifique o numero e digite novamente")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting Text to a different value raises this handler again; the second pass finds the text
    ''' already title-cased and changes nothing more.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Dim oldValue As String = TextBox1.Text
        Dim newValue As String = CultureInfo.CurrentCulture.TextInfo.ToTitleCase(oldValue)
        TextBox1.Text = newValue
        ' Replacing Text resets the caret, so it is put back at the end for continued typing.
        TextBox1.SelectionStart = TextBox1.TextLength
        ' A leading space clears the whole box rather than trimming it.
        If TextBox1.Text.StartsWith(" ") Then
            TextBox1.Text = ""
        End If
        ' A double space is removed by dropping one of its two spaces.
        If TextBox1.Text.Contains("  ") Then
            TextBox1.Text = TextBox1.Text.Replace("  ", " ")
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub TextBox2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles TextBox2.MouseDoubleClick
        ' Lets a double-click select the whole CPF so that typing replaces it.
        TextBox2.SelectAll()
    End Sub
End Class
