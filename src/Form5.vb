Imports System.Data.SQLite

Public Class Form5
    ''' <summary>
    ''' Bills the resident selected in Form1: the CPF that Form1 shows names the resident's table.
    ''' </summary>
    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = Form1.ListBox1.Text
        Label2.Text = Form1.Label5.Text
        ComboBox1.SelectedIndex = Now.Month - 1
        TextBox1.Text = String.Empty
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or Asc(e.KeyChar) = Keys.Back)
    End Sub

    ''' <summary>
    ''' Files the reading under the chosen month of the current year and shows the consumption
    ''' against the month before; the month before janeiro is dezembro of the year before.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MsgBox("Informe o valor do relógio do mês")
            Return
        End If
        Try
            Dim tabela = "'" & Label2.Text.Replace("'", "''") & "'"
            Dim mes = ComboBox1.SelectedIndex
            Dim connection As SQLiteConnection = New SQLiteConnection()
            connection.ConnectionString = Form1.dbpasta
            connection.Open()
            Dim command As SQLiteCommand = connection.CreateCommand()
            command.CommandText = "INSERT OR IGNORE INTO " & tabela & " (ano) VALUES (@ano)"
            command.Parameters.AddWithValue("@ano", Now.Year)
            command.ExecuteNonQuery()
            command.CommandText = "UPDATE " & tabela & " SET """ & ComboBox1.Text & """ = @valor WHERE ano = @ano"
            command.Parameters.AddWithValue("@valor", TextBox1.Text)
            command.ExecuteNonQuery()

            command.Parameters.Clear()
            command.CommandText = "SELECT """ & ComboBox1.Items((mes + 11) Mod 12) & """ FROM " & tabela & " WHERE ano = @ano"
            command.Parameters.AddWithValue("@ano", If(mes = 0, Now.Year - 1, Now.Year))
            Dim anterior = command.ExecuteScalar()
            command.Dispose()
            connection.Close()

            If anterior Is Nothing OrElse IsDBNull(anterior) OrElse anterior = "" Then
                MsgBox("Leitura gravada. Não há leitura do mês anterior para comparar")
            Else
                MsgBox("Consumo do mês: " & Val(TextBox1.Text) - Val(anterior))
            End If
        Catch ex As Exception
            MsgBox("Erro ao acessar o SQLite: " & ex.Message)
        End Try
    End Sub
End Class
