' Checks the FAT_IRS link window on a sales invoice. Irsaliye_Ac makes two approved sales waybills
' for one customer, and a type 11 sales invoice for that customer is saved. The window is then
' driven from a callback passed to Acilinca. After each pair of clicks, the number of waybill
' lines pointing at the invoice is recorded, and the four counts are compared at the end.
Imports eyaz.eyazdll4

''' <summary>The invoice's waybill links (FAT_IRS), opened from the sales invoice's "İrsaliye Bağlantıları".</summary>
Public Class Fat_Irs_Testleri

    ''' <summary>An approved sales waybill (41) of the customer, two lines of the stock; its id.</summary>
    Private Function Irsaliye_Ac(ByVal Cari As String, ByVal Stok As String) As Long
        Dim F As New GALBEREX.IRSALIYE_SAT
        F.Show()
        ' Type 41 is the waybill type that the link count later filters on in stkhdet.
        F.ComboBox2.SelectedValue = 41
        F.Button3.PerformClick()
        F.TextBox8.Text = Oturum.Kod("B")
        F.TextBox19.Text = Cari
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
        Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
        Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
        ' The grid starts with one row, so a second row must be added before row 1 can be written.
        ' Row 1 gets a quantity but no price.
        F.XGrid1.GridView1.AddNewRow()
        Hucre_Yaz(F.XGrid1, 1, "skod", Stok)
        Hucre_Yaz(F.XGrid1, 1, "sbrmmik", 1)
        ' Button7 saves and BFis_Kaydet approves. K_ID holds the new id only after the save.
        F.Button7.PerformClick()
        F.BFis_Kaydet.PerformClick()
        Dim ID As Long = Val(F.K_ID.Text)
        F.Close()
        Return ID
    End Function

    ''' <summary>
    ''' "+" over the unlinked waybills selects them all and the link takes every one onto the invoice; "+" over the linked ones
    ''' and the unlink give them all back; "+" over a waybill's lines moves all its lines.
    ''' </summary>
    <Fact>
    Public Sub Arti_tum_irsaliyeleri_ve_satirlari_secer_baglar_ve_cozer()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac(), Stok As String = Stok_Ac(10, 50)
                            Dim I1 As Long = Irsaliye_Ac(Cari, Stok), I2 As Long = Irsaliye_Ac(Cari, Stok)
                            Dim F As New GALBEREX.FATURA_SAT
                            F.Show()
                            F.ComboBox2.SelectedValue = 11
                            F.Button3.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' This is a lambda, so the count is queried again on every call. It
                            ' counts lines of I1 and I2 that carry this invoice's type 11 and id,
                            ' so two waybills of two lines each give 4 when both are linked.
                            Dim Bagli = Function() Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhdet WHERE a_tur = 41 AND a_id IN (@A, @B) AND a_fattur = 11 AND a_fatid = @ID", "@A", I1, "@B", I2, "@ID", ID).Rows.Count
                            Dim Sayilar As New List(Of Integer)
                            Acilinca(Of GALBEREX.FAT_IRS)(Sub(B)
                                                              Assert.Equal(2, B.DGV1.Rows.Count)
                                                              B.Button5.PerformClick()
                                                              B.Button2.PerformClick()
                                                              Sayilar.Add(Bagli())
                                                              B.Button8.PerformClick()
                                                              B.Button4.PerformClick()
                                                              Sayilar.Add(Bagli())
                                                              B.SimpleButton2.PerformClick()
                                                              B.SimpleButton1.PerformClick()
                                                              Sayilar.Add(Bagli())
                                                              B.SimpleButton5.PerformClick()
                                                              B.SimpleButton4.PerformClick()
                                                              Sayilar.Add(Bagli())
                                                              B.Close()
                                                          End Sub)
                            ' The callback is registered before MenuItem4 opens the link window.
                            ' The counts it records are checked only after the invoice form is
                            ' closed.
                            F.MenuItem4.PerformClick()
                            F.Close()
                            ' Expected sequence: 4 after linking both waybills, 0 after unlinking
                            ' them, 2 after moving one waybill's two lines, and 0 after giving
                            ' those back.
                            Assert.Equal(New Integer() {4, 0, 2, 0}, Sayilar.ToArray())
                        End Sub)
    End Sub
End Class
