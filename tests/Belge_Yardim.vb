Imports eyaz.eyazdll4

''' <summary>
''' What the document tests share beside Oturum: a customer and a stock card of their own, and typing into a lines grid.
''' </summary>
Public Module Belge_Yardim
    ''' <summary>A customer card (the cari table's a_id is not an identity, so the next id is taken).</summary>
    Public Function Cari_Ac() As String
        Dim Kod As String = Oturum.Kod("C")
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "cari (a_id, a_kod, a_adi, a_bakiye, a_risk) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @ADI, 0, 0 FROM " & KUL.tfrm & "cari",
            "@KOD", Kod, "@ADI", "Test Cari " & Kod)
        Return Kod
    End Function

    ''' <summary>A stock card with its VAT rates and prices.</summary>
    Public Function Stok_Ac(ByVal Kdv As Double, ByVal Fiyat As Double) As String
        Dim Kod As String = Oturum.Kod("S")
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stok (a_id, a_kod, a_adi, a_birim, a_sakdvor, a_alkdvor, a_sfiyat, a_afiyat) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @ADI, N'ADET', @KDV, @KDV, @FIY, @FIY FROM " & KUL.tfrm & "stok",
            "@KOD", Kod, "@ADI", "Test Stok " & Kod, "@KDV", Kdv, "@FIY", Fiyat)
        Return Kod
    End Function

    ''' <summary>Types a value into a cell of a document's lines grid as a user does: the column gets focus, then the value.</summary>
    Public Sub Hucre_Yaz(ByVal G As eyaz.XGrid, ByVal Satir As Integer, ByVal Sutun As String, ByVal Deger As Object)
        G.GridView1.FocusedRowHandle = Satir
        G.GridView1.FocusedColumn = G.GridView1.Columns(Sutun)
        G.GridView1.SetRowCellValue(Satir, Sutun, Deger)
    End Sub

    ''' <summary>An approved order of type Tur (33 received, 34 given) on SIPARIS, one line of Miktar × Fiyat of the stock; its id.</summary>
    Public Function Siparis_Ac(ByVal Tur As Integer, ByVal Cari As String, ByVal Stok As String, ByVal Miktar As Double, ByVal Fiyat As Double) As Long
        Dim S As New GALBEREX.SIPARIS With {.GelenIDD = Tur, .MdiParent = GALBEREX.genel.F_ANA}
        S.Show()
        S.ComboBox2.SelectedValue = Tur
        S.Button3.PerformClick()
        S.Button10.PerformClick()
        S.TextBox8.Text = Oturum.Kod("B")
        S.TextBox19.Text = Cari
        S.TextBox19_LostFocus(S.TextBox19, EventArgs.Empty)
        Hucre_Yaz(S.XGrid1, 0, "skod", Stok)
        Hucre_Yaz(S.XGrid1, 0, "sbrmmik", Miktar)
        Hucre_Yaz(S.XGrid1, 0, "sbrmfiy", Fiyat)
        S.Button7.PerformClick()
        S.BFis_Kaydet.PerformClick()
        Dim ID As Long = Val(S.K_ID.Text)
        S.Close()
        Return ID
    End Function

    ''' <summary>Arms the next look-up (A_YARDIM) that opens: the record whose code is KOD is searched for and picked (closed when it is not listed).</summary>
    Public Sub Listeden_Sec(ByVal KOD As String)
        Arayuz.Acilinca(Of GALBEREX.A_YARDIM)(Sub(Y)
                                                  Y.ComboBox1.SelectedIndex = 0
                                                  Y.ComboBox4.SelectedIndex = 1
                                                  Y.TextBox1.Text = KOD
                                                  Y.XBUL.PerformClick()
                                                  Y.XSEC.PerformClick()
                                                  If Y.Visible Then Y.Close()
                                              End Sub)
    End Sub
End Module
