' Registers a person (name, formatted CPF, house number) together with one monthly reading in an
' SQLite database whose connection string comes from Form1.dbpasta. Key handlers restrict and
' format what is typed, Leave handlers warn about a bad name or CPF, and Timer1 enables Button2
' only while the length checks and ValidaCPF pass. Button2 then, inside one transaction, adds a
' row to cadastro and creates a per-CPF table with one column per month, storing the reading under
' the month chosen in ComboBox1. On load ComboBox1 shows the previous month, and closing the form
' calls Form1.carregadados.
Imports System.Data.SQLite
Imports System.Globalization
Public Class Form2
    Private sConnectionString As String
    ''' <summary>
    ''' Both years are fixed once, when the form object is created; Button2_Click reads anoatual
    ''' from here but uses its own local anopassado.
    ''' </summary>
    Dim anoatual = Now.Year
    Dim anopassado = Now.Year - 1
    ''' <summary>
    ''' Writes the Portuguese name of the month before the current one into ComboBox1.Text, so
    ''' January wraps to dezembro; Mes is a string, and each comparison with a number relies on VB
    ''' converting it.
    ''' </summary>
    Private Function mespassado()
        'Usando uma variável string para carregar o valor do mês atual.
        Dim Mes As String = Now.Month.ToString()

        'As condições a seguir alteram o texto mostrado no ComboBox.
        If Mes = 1 Then
            ComboBox1.Text = "dezembro"
        ElseIf Mes = 2 Then
            ComboBox1.Text = "janeiro"
        ElseIf Mes = 3 Then
            ComboBox1.Text = "fevereiro"
        ElseIf Mes = 4 Then
            ComboBox1.Text = "março"
        ElseIf Mes = 5 Then
            ComboBox1.Text = "abril"
        ElseIf Mes = 6 Then
            ComboBox1.Text = "maio"
        ElseIf Mes = 7 Then
            ComboBox1.Text = "junho"
        ElseIf Mes = 8 Then
            ComboBox1.Text = "julho"
        ElseIf Mes = 9 Then
            ComboBox1.Text = "agosto"
        ElseIf Mes = 10 Then
            ComboBox1.Text = "setembro"
        ElseIf Mes = 11 Then
            ComboBox1.Text = "outubro"
        ElseIf Mes = 12 Then
            ComboBox1.Text = "novembro"
        End If

    End Function

    ''' <summary>
    ''' Same mapping as mespassado but without the one-month shift, e.g. month 12 gives dezembro.
    ''' </summary>
    Private Function mesatual()
        'Usando uma variável string para carregar o valor do mês atual.
        Dim Mes As String = Now.Month.ToString()

        'As condições a seguir alteram o texto mostrado no ComboBox.
        If Mes = 12 Then
            ComboBox1.Text = "dezembro"
        ElseIf Mes = 1 Then
            ComboBox1.Text = "janeiro"
        ElseIf Mes = 2 Then
            ComboBox1.Text = "fevereiro"
        ElseIf Mes = 3 Then
            ComboBox1.Text = "março"
        ElseIf Mes = 4 Then
            ComboBox1.Text = "abril"
        ElseIf Mes = 5 Then
            ComboBox1.Text = "maio"
        ElseIf Mes = 6 Then
            ComboBox1.Text = "junho"
        ElseIf Mes = 7 Then
            ComboBox1.Text = "julho"
        ElseIf Mes = 8 Then
            ComboBox1.Text = "agosto"
        ElseIf Mes = 9 Then
            ComboBox1.Text = "setembro"
        ElseIf Mes = 10 Then
            ComboBox1.Text = "outubro"
        ElseIf Mes = 11 Then
            ComboBox1.Text = "novembro"
        End If
    End Function

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The reading defaults to the previous month; Button2_Click turns that choice into a
        ' column name and a year.
        mespassado()

    End Sub

    ''' <summary>
    ''' Checks the two CPF check digits on the formatted 999.999.999-99 text. With 111.444.777-35:
    ''' the first nine digits weighted 10 down to 2 sum to 162, 162 mod 11 is 8, 11 - 8 = 3 matches
    ''' the tenth digit; ten digits weighted 11 down to 2 sum to 204, remainder 6, 11 - 6 = 5
    ''' matches the last.
    ''' </summary>
    Private Function ValidaCPF(ByVal CPF As String) As Boolean
        Dim I, Soma, Res, Digito As Integer

        CPF = CPF.Trim

        ' The 14-character test sits inside this loop, so it only runs when TextBox2 has text;
        ' both callers here check the length before calling.
        For I = 0 To TextBox2.TextLength - 1
            If (CPF.Length = 14) = False Or TextBox2.Text(I).Equals(CPF) Then Return False
        Next

        ' Drops the separators at positions 3, 7 and 11, leaving 11 digits.
        CPF = CPF.Substring(0, 3) + CPF.Substring(4, 3) + CPF.Substring(8, 3) + CPF.Substring(12)

        For C = 0 To 1

            Soma = 0

            For I = 0 To 8 + C
                Soma = Soma + Val(CPF.Substring(I, 1)) * (10 + C - I)
            Next

            ' Soma minus Int(Soma / 11) * 11 is the remainder of Soma by 11.
            Res = 11 - (Soma - (Int(Soma / 11) * 11))

            ' Remainders 0 and 1 give Res 11 and 10, both mapped to check digit 0.
            If Res = 10 Or Res = 11 Then

                Digito = 0
            Else
                Digito = Res

            End If

            ' C = 0 compares the tenth digit, C = 1 the eleventh.
            If Digito <> Val(CPF.Substring(9 + C, 1)) Then Return False

        Next

        Return True


    End Function

    ''' <summary>
    ''' Runs from KeyPress, before the typed character is inserted, so the separator is appended
    ''' first: with 123 in the box, typing 4 yields 123.4. Lengths 3, 7 and 11 are where the two
    ''' dots and the dash of 999.999.999-99 go.
    ''' </summary>
    Private Sub formatacpf(txtTexto)

        'Se o tamanho do texto for 3, adiciona pontos
        If Len(txtTexto.Text) = 3 Then

            txtTexto.Text = txtTexto.Text & "."
            txtTexto.SelectionStart = Len(txtTexto.Text) + 1

        ElseIf Len(txtTexto.Text) = 7 Then

            txtTexto.Text = txtTexto.Text & "."
            txtTexto.SelectionStart = Len(txtTexto.Text) + 1

        ElseIf Len(txtTexto.Text) = 11 Then

            txtTexto.Text = txtTexto.Text & "-"
            txtTexto.SelectionStart = Len(txtTexto.Text) + 1

        End If

    End Sub

    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        ' Enter in the house-number box submits through Button2 only when the three text boxes
        ' hold something; the reading in TextBox4 is not checked here.
        If e.KeyCode = Keys.Enter Then
            If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Then
                MsgBox("Preencha todas as informaçoes ")
                Return
            Else
                Button2.PerformClick()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Every 500 ms, keeps Button2 disabled until name and house number are filled and the CPF is
    ''' valid. The reading and month are not checked.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Or evaluates every length test, and OrElse calls ValidaCPF only when all of them pass,
        ' so it only receives text exactly MaxLength long.
        If TextBox1.Text.Length = 0 Or TextBox2.Text.Length <> TextBox2.MaxLength Or TextBox3.Text.Length = 0 OrElse Not ValidaCPF(TextBox2.Text) Then
            Button2.BackColor = Color.Red
            Button2.Enabled = False
        Else
            Button2.BackColor = Color.LawnGreen
            Button2.Enabled = True
        End If
    End Sub
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress

        ' Handled = True discards anything but digits, dots and Backspace.
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "." Or Asc(e.KeyChar) = Keys.Back)

        ' Backspace skips formatting, so deleting back past a separator does not add it again.
        If Asc(e.KeyChar) <> Keys.Back Then formatacpf(TextBox2)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Try
            ' This local shadows the field of the same name and is taken at click time.
            Dim anopassado = Now.Year - 1

            sConnectionString = Form1.dbpasta
            Using oConn As System.Data.SQLite.SQLiteConnection = New System.Data.SQLite.SQLiteConnection(sConnectionString)
                oConn.Open()
                ' Until Commit, leaving this Using undoes every statement below.
                Using transacao = oConn.BeginTransaction()

                    Dim oCmd As SQLiteCommand = oConn.CreateCommand()

                    ' cpf is UNIQUE, so registering the same CPF twice fails on the insert below
                    ' and the Catch block reports it.
                    oCmd.CommandText = ("CREATE TABLE IF NOT EXISTS cadastro ('id' INTEGER, nome TEXT, cpf TEXT UNIQUE, numero_casa TEXT, PRIMARY KEY('id'))")
                    oCmd.ExecuteNonQuery()
                    oCmd.CommandText = ("INSERT INTO Cadastro(nome,cpf,numero_casa)  VALUES (@nome,@cpf,@numero_casa)")
                    oCmd.Parameters.AddWithValue("@nome", TextBox1.Text)
                    oCmd.Parameters.AddWithValue("@cpf", TextBox2.Text)
                    oCmd.Parameters.AddWithValue("@numero_casa", TextBox3.Text)
                    oCmd.ExecuteNonQuery()
                    ' Clearing keeps @nome, @cpf and @numero_casa from being sent with the
                    ' statements that follow.
                    oCmd.Parameters.Clear()
                    'Criar tabela de relatorio mensal
                    oCmd.CommandText = ("CREATE TABLE if not exists '" & TextBox2.Text.Replace("'", "''") & "' ('ano' INTEGER,janeiro TEXT ,fevereiro TEXT,março TEXT,abril TEXT,maio TEXT,junho TEXT,julho TEXT,agosto TEXT,setembro TEXT,outubro TEXT,novembro TEXT,dezembro TEXT,PRIMARY KEY('ano'))")
                    ' Each CPF gets its own table named after the formatted CPF, single quotes
                    ' doubled; ano is its primary key, so it holds at most one row per year.
                    oCmd.ExecuteNonQuery()

                    ' The month column comes from the ComboBox text and must match one of the column names
                    ' above. If this insert fails, the cadastro row is undone with it.
                    oCmd.CommandText = ("INSERT INTO '" & TextBox2.Text.Replace("'", "''") & "' (ano,""" & ComboBox1.Text.Replace("""", """""") & """)  VALUES (@ano,@valor)")
                    ' A month after the current one is a reading of the year before.
                    oCmd.Parameters.AddWithValue("@ano", If(ComboBox1.Items.IndexOf(ComboBox1.Text) >= Now.Month, anopassado, anoatual))
                    oCmd.Parameters.AddWithValue("@valor", TextBox4.Text)
                    ' IndexOf is zero-based and Now.Month one-based, so in June (6) an item at
                    ' index 6 or higher is stored under anopassado and one at index 5 or lower
                    ' under anoatual; text not in the list gives -1 and anoatual. A second reading
                    ' for the same year conflicts with the ano key.
                    oCmd.ExecuteNonQuery()
                    ' Commit makes the cadastro row and the reading permanent together.
                    transacao.Commit()

                    oCmd.Dispose()
                End Using
                oConn.Close()
            End Using

            ' Only name, CPF and house number are cleared; the reading and month stay for the next
            ' entry.
            TextBox1.Text = String.Empty
            TextBox2.Text = String.Empty
            TextBox3.Text = String.Empty
            MsgBox("O cadastro foi concluido com sucesso!")
        Catch ex As Exception
            ' The message is compared exactly, so any other wording of the duplicate-CPF error
            ' falls through to the generic message.
            If ex.Message = "constraint failed" & vbLf & "UNIQUE constraint failed: cadastro.cpf" Then
                MsgBox("CPF ja cadastrado no sistema")
            Else
                MsgBox("Erro ao acessar o SQLite: " & ex.Message)
            End If

        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        TextBox2.Text = ""
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Dim s As String = TextBox1.Text
        Dim sFormatado As String = CultureInfo.CurrentCulture.TextInfo.ToTitleCase(s)

        ' Assigning Text raises TextChanged again; the second pass finds the text already in title
        ' case, so the recursion ends. The caret is then put back at the end.
        TextBox1.Text = sFormatado
        TextBox1.SelectionStart = TextBox1.TextLength
        ' A leading space clears the whole name.
        If TextBox1.Text.StartsWith(" ") Then TextBox1.Text = ""
        ' A double space is undone by dropping one of its two spaces.
        If TextBox1.Text.Contains("  ") Then TextBox1.Text = TextBox1.Text.Replace("  ", " ")
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "." Or Asc(e.KeyChar) = Keys.Back)
    End Sub

    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        If TextBox2.Text <> "" Then
            ' Text of the wrong length shows the format hint; only a full-length CPF goes on to
            ' the check-digit test. Nothing is cancelled, so focus still leaves the box.
            If TextBox2.Text = String.Empty OrElse TextBox2.Text.Length <> TextBox2.MaxLength Then
                MsgBox("Informe um valor válido para CPF.(Formato: 999.999.999-99", MsgBoxStyle.Critical)
            Else
                If ValidaCPF(TextBox2.Text) = False Then
                    MsgBox("CPF invalido, verifique o numero e digite novamente")
                    Exit Sub
                End If

            End If

        End If
    End Sub

    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        Dim space As Char = " "
        Try
            ' Demands at least one space and no trailing space. With an empty box, Or still
            ' evaluates Text(-1), which throws; the empty Catch swallows it, so no message
            ' appears.
            If TextBox1.Text.Contains(" ") = False Or space = TextBox1.Text(TextBox1.Text.Length - 1) Then
                MsgBox("Informe um Nome válido.(exemplo: Jose batista", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Each close of this form calls Form1.carregadados.
        Call Form1.carregadados()
    End Sub

    ''' <summary>
    ''' Creates a monthly table with the same columns as in Button2_Click, but under a fixed name.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        Try
            sConnectionString = Form1.dbpasta
            Dim oConn As System.Data.SQLite.SQLiteConnection = New System.Data.SQLite.SQLiteConnection(sConnectionString)
            oConn.Open()

            Dim oCmd As SQLiteCommand = oConn.CreateCommand()

            oCmd.CommandText = ("CREATE TABLE if not exists '55545454' ('ano' INTEGER,janeiro TEXT ,fevereiro TEXT,março TEXT,abril TEXT,maio TEXT,junho TEXT,julho TEXT,agosto TEXT,setembro TEXT,outubro TEXT,novembro TEXT,dezembro TEXT,PRIMARY KEY('ano'))")
            oCmd.ExecuteNonQuery()

            oCmd.Dispose()
            oConn.Close()
        Catch ex As Exception
            MsgBox("Erro ao acessar o SQLite: " & ex.Message)
        End Try
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        ' The reading accepts digits and Backspace only, no dots.
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or Asc(e.KeyChar) = Keys.Back)
    End Sub

    Private Sub TextBox2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles TextBox2.MouseDoubleClick
        ' Double-click selects the whole CPF so it can be typed over.
        TextBox2.SelectAll()
    End Sub
End Class
