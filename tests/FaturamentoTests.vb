''' <summary>
''' Tests Form5's billing, opened from Form1's button. Each reading is filed under its month of the
''' current year, and the message box shows the consumption against the month before, including
''' janeiro against last year's dezembro. The tests also cover an empty reading and a resident whose
''' table is missing.
''' </summary>
Public Class FaturamentoTests
    Inherits Apoio

    ''' <summary>Opens Form5 from Form1's button and files each reading under its month.</summary>
    Private Sub Faturar(ParamArray leituras() As String)
        Dim passos As New List(Of Passo)
        ' Each leitura is "month=value". It becomes a Form5 step that fills in and clicks,
        ' followed by a step that answers the message box the click shows.
        For Each leitura In leituras
            Dim mes = leitura.Split("="c)
            passos.Add(Em(Of Gerenciador_de_agua.Form5)(
                Sub(fatura)
                    fatura.ComboBox1.Text = mes(0)
                    fatura.TextBox1.Text = mes(1)
                    fatura.Button1.PerformClick()
                End Sub))
            passos.Add(Responde(DialogResult.OK))
        Next
        passos.Add(Em(Of Gerenciador_de_agua.Form5)(Sub(fatura) fatura.Close()))
        Responder(Sub() AbrirForm1("Ana Lima").Button5.PerformClick(), passos.ToArray())
    End Sub

    <Test>
    Public Sub Consumo_e_a_leitura_menos_a_do_mes_anterior()
        Morador("Ana Lima", "529.982.247-25")
        ' Outubro is filed with no setembro to compare against. Novembro then gives 155 - 120 =
        ' 35.
        Faturar("outubro=120", "novembro=155")

        Assert.That(Mensagens, Iz.EqualTo({"Leitura gravada. Não há leitura do mês anterior para comparar", "Consumo do mês: 35"}))
        Assert.That(Sql("SELECT outubro || '/' || novembro FROM '529.982.247-25' WHERE ano = @p0", Now.Year), Iz.EqualTo("120/155"))
    End Sub

    <Test>
    Public Sub Janeiro_compara_com_dezembro_do_ano_passado()
        Morador("Ana Lima", "529.982.247-25")
        ' Seeds last year's dezembro so that janeiro's 912 gives 912 - 900 = 12.
        Sql("INSERT INTO '529.982.247-25' (ano, dezembro) VALUES (@p0, @p1)", Now.Year - 1, "900")
        Faturar("janeiro=912")

        Assert.That(Mensagens, Iz.EqualTo({"Consumo do mês: 12"}))
    End Sub

    <Test>
    Public Sub Sem_leitura_ou_sem_tabela_nada_e_gravado()
        Morador("Ana Lima", "529.982.247-25")
        ' An empty value is stopped before the database is opened, so not even the year's row is
        ' created.
        Faturar("maio=")
        Assert.That(Sql("SELECT count(*) FROM '529.982.247-25'"), Iz.EqualTo(0))
        Sql("DROP TABLE '529.982.247-25'")
        ' With the table dropped, the first statement fails and the message carries SQLite's error
        ' text.
        Faturar("maio=10")

        Assert.That(Mensagens, Iz.EqualTo({"Informe o valor do relógio do mês", "Erro ao acessar o SQLite: SQL logic error" & vbLf & "no such table: 529.982.247-25"}))
    End Sub
End Class
