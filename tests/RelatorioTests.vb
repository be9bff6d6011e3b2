''' <summary>
''' Tests Form6's yearly report opened from Form1's menu. Rows come in year order with each month's
''' reading in its column. When the resident's table is gone, the grid stays empty and the SQLite
''' error is shown.
''' </summary>
Public Class RelatorioTests
    Inherits Apoio

    Private Function Relatorio() As Gerenciador_de_agua.Form6
        Dim aberto As Gerenciador_de_agua.Form6 = Nothing
        ' The step keeps the Form6 instance and closes it, so the grid can be inspected after
        ' Responder returns.
        Responder(Sub() AbrirForm1("Ana Lima").RelatorioToolStripMenuItem.PerformClick(),
                  Em(Of Gerenciador_de_agua.Form6)(Sub(leituras)
                                                       aberto = leituras
                                                       leituras.Close()
                                                   End Sub))
        Return aberto
    End Function

    <Test>
    Public Sub Mostra_uma_linha_por_ano_em_ordem()
        Morador("Ana Lima", "529.982.247-25")
        ' 2026 is inserted before 2025, so the order in the grid comes from ORDER BY ano rather
        ' than insertion.
        Sql("INSERT INTO '529.982.247-25' (ano, janeiro, dezembro) VALUES (@p0, @p1, @p2)", 2026, "15", "40")
        Sql("INSERT INTO '529.982.247-25' (ano, março) VALUES (@p0, @p1)", 2025, "7")
        Dim leituras = Relatorio()
        Dim grade = leituras.DataGridView1

        Assert.That(leituras.Text, Iz.EqualTo("Relatorio - Ana Lima"))
        Assert.That(grade.ReadOnly And grade.Rows.Count = 2)
        ' Empty cells add nothing to the string. 2025 has only março, 7. In 2026, janeiro 15 and
        ' dezembro 40 join as 1540.
        Assert.That(grade.Rows.Cast(Of DataGridViewRow).Select(Function(l) l.Cells("ano").Value & ":" & l.Cells("março").Value & l.Cells("janeiro").Value & l.Cells("dezembro").Value),
                    Iz.EqualTo({"2025:7", "2026:1540"}))
    End Sub

    <Test>
    Public Sub Morador_sem_tabela_mostra_o_erro()
        Morador("Ana Lima", "529.982.247-25")
        Sql("DROP TABLE '529.982.247-25'")

        Assert.That(Relatorio().DataGridView1.Rows.Count, Iz.EqualTo(0))
        Assert.That(Mensagens, Iz.EqualTo({"Erro ao acessar o SQLite: SQL logic error" & vbLf & "no such table: 529.982.247-25"}))
    End Sub
End Class
