' Checks the report-server settings window r_prm by opening it through its main-menu item twice.
' The first opening saves a changed port, and the second reads that port back and restores the old
' one. The menu item is found by name among the main menu's items. Each opening is handled by an
' Arayuz.Acilinca handler registered before the click, so the stored settings end as they began.
Imports eyaz.eyazdll4

''' <summary>The report server parameters (r_prm) as the main menu opens them: a value saved is read back the next time, and the other values stay.</summary>
Public Class R_Prm_Testleri
    <Fact>
    Public Sub Rapor_sunucusu_parametresi_kaydedilir_ve_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            Dim Oge As ToolStripMenuItem = A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem39")
                            Dim Yol As String = "", Port As String = "", Okunan As String = ""
                            Arayuz.Acilinca(Of GALBEREX.r_prm)(Sub(P)
                                                                   ' The path and the port are remembered before the
                                                                   ' port is changed to 2121 and saved.
                                                                   Yol = P.TextBox5.Text : Port = P.TextBox7.Text
                                                                   P.TextBox7.Text = "2121"
                                                                   P.B_KAYDET.PerformClick()
                                                               End Sub)
                            Oge.PerformClick()
                            ' DoEvents lets the window opened by the click run and close before
                            ' the next handler is registered.
                            Application.DoEvents()
                            Arayuz.Acilinca(Of GALBEREX.r_prm)(Sub(P)
                                                                   Okunan = P.TextBox7.Text
                                                                   P.TextBox7.Text = Port
                                                                   P.B_KAYDET.PerformClick()
                                                               End Sub)
                            Oge.PerformClick()
                            Application.DoEvents()
                            Assert.Equal("2121", Okunan)
                            ' The settings table has no firm prefix and must hold a single row.
                            ' Its path and port must equal the first values read, so the saves
                            ' left the path alone and the port was restored.
                            Dim T As DataTable = Oturum.Tablo("SELECT a_rapyol, a_fport FROM tbl_raserver")
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal({Yol, Port}, {NULA(T, 0, "a_rapyol"), NULA(T, 0, "a_fport")})
                        End Sub)
    End Sub
End Class
