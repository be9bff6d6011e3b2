Imports System.Data.SQLite

Public Class Form6
    ''' <summary>
    ''' Shows the readings of the resident selected in Form1, one row a year, from the table named
    ''' after the CPF.
    ''' </summary>
    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Relatorio - " & Form1.ListBox1.Text
        DataGridView1.DataSource = Nothing
        Try
            Dim connection As SQLiteConnection = New SQLiteConnection()
            connection.ConnectionString = Form1.dbpasta
            connection.Open()
            Dim adapter = New SQLiteDataAdapter("SELECT * FROM '" & Form1.Label5.Text.Replace("'", "''") & "' ORDER BY ano", connection)
            Dim leituras As New DataTable
            adapter.Fill(leituras)
            connection.Close()
            DataGridView1.DataSource = leituras
        Catch ex As Exception
            MsgBox("Erro ao acessar o SQLite: " & ex.Message)
        End Try
    End Sub
End Class
