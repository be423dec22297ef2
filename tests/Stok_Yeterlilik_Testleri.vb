' Checks that the stock sufficiency window, opened from a received order, reports a stock's
' warehouse quantity, its open received-order quantity and the shortfall between them. The test
' creates a stock and writes 10 units of it into the lowest-id warehouse directly. It then enters
' an order of 25 through the order form and catches the sufficiency window as it opens. The first
' grid row is read there, and the window is closed before any assertion runs.
Imports eyaz.eyazdll4

''' <summary>
''' The stock sufficiency form (Stok_Yeterlilik), opened from a saved order: its three queries per stock go through
''' System.Data.SqlClient to the SQL Server stand-in's TDS front.
''' </summary>
Public Class Stok_Yeterlilik_Testleri
    <Fact>
    Public Sub Siparisteki_stogun_depo_miktari_ve_acik_siparisleri_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Only the returned stock code is used from here on, to look up the
                            ' stock's id and to fill the order line.
                            Dim Stok As String = Stok_Ac(10, 30)
                            Dim STOK_ID As Long = NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Stok), 0, "a_id")
                            ' The lowest id is taken as the first warehouse, and the per-warehouse
                            ' column checked below is named after this id.
                            Dim AMBAR_ID As Long = NULN(Oturum.Tablo("SELECT MIN(a_id) AS a_id FROM " & KUL.tfrm & "ambar"), 0, "a_id")
                            ' 10 in the first warehouse
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokdeg (a_id, a_ambid, a_giren, a_cikan, a_kalan) VALUES (@ID, @AMB, 10, 0, 10)",
                                "@ID", STOK_ID, "@AMB", AMBAR_ID)

                            ' a received order of 25
                            Dim F As New GALBEREX.SIPARIS With {.GelenIDD = 33, .MdiParent = GALBEREX.genel.F_ANA}
                            F.Show()
                            F.ComboBox2.SelectedValue = 33
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari_Ac()
                            ' Setting Text from code raises no focus events, so the leave handler
                            ' is called directly to let the form act on the entered customer.
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 25)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 30)
                            F.Button7.PerformClick()

                            Dim Satir As DataRow = Nothing
                            ' The handler is registered before the menu click because the window
                            ' is caught as it opens. Satir carries its row out so the checks run
                            ' after both forms are closed.
                            Arayuz.Acilinca(Of GALBEREX.Stok_Yeterlilik)(Sub(Y)
                                                                                Satir = CType(Y.XGrid1.DataSource, DataTable).Rows(0)
                                                                                Y.Close()
                                                                            End Sub)
                            F.ToolStripMenuItem2.PerformClick()
                            F.Close()

                            Assert.Equal(Stok, Satir("a_kod"))
                            ' The column name is built from the warehouse id, so an id of 1 reads
                            ' a_depo_1. The last argument of Assert.Equal is the number of decimal
                            ' places compared.
                            Assert.Equal(10.0, CDbl(Satir("a_depo_" & AMBAR_ID)), 2)
                            Assert.Equal(10.0, CDbl(Satir("a_topmik")), 2)
                            Assert.Equal(25.0, CDbl(Satir("a_alsip")), 2)
                            ' 10 - 25: 15 short, nothing ordered from suppliers
                            Assert.Equal(-15.0, CDbl(Satir("a_netsat")), 2)
                            Assert.Equal(0.0, CDbl(Satir("a_versip")), 2)
                            ' The value here is the same 15 that a_netsat reports as -15, but held
                            ' as a positive number.
                            Assert.Equal(15.0, CDbl(Satir("a_verger")), 2)
                        End Sub)
    End Sub
End Class
