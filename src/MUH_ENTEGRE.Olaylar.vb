' Lists one document type at a time into its own grid, lets the user tick rows, then checks and
' posts the ticked rows and opens either the source document or the voucher it was posted to.
' ComboBox6 and TabControl2 are kept in step, and the combo's translated text picks both the
' listing routine and the posting routine, so a type's combo item, tab and grid must sit at the
' same index. The listing builds its WHERE tail through Liste_Sart, and Liste_Al adds the tick
' column and the empty marker columns that the checks fill with "X" and Boya reads back. Posting
' needs a listing first, because B_KAYIT works on the shown grid's DataTable. DT_Hata collects the
' check errors that stop posting, and SW is raised around every tick the code itself writes.
Imports eyaz.eyazdll4

''' <summary>
''' The handlers of the accounting integration: the document type (ComboBox6) and its tab go
''' together; Bul lists the period's documents of the type in the date range, branch and posted
''' filter into the tab's grid; + Seç / - Bırak tick the rows; Entegrasyona Başla checks the ticked
''' rows and posts them (the type's _KONTROL and _MUHASEBELES), then lists them again. The rows are
''' coloured by the legend that BILGI_BOYA sets: red posted, the other colours a missing account.
''' </summary>
Partial Public Class MUH_ENTEGRE

    ''' <summary>The grid of tab n (XGrid n + 1), as EntegrasyonuİptelEt reads them.</summary>
    Private Function Sekme_Grid() As eyaz.XGrid
        ' The array order is the tab order: tab index i gives XGrid(i + 1), so tab 2 gives XGrid3,
        ' the grid Kasa_Listele fills. Gorunum_Grid keeps the same list of grids.
        Dim G() As eyaz.XGrid = {XGrid1, XGrid2, XGrid3, XGrid4, XGrid5, XGrid6, XGrid7, XGrid8, XGrid9, XGrid10, XGrid11, XGrid12, XGrid13, XGrid14}
        ' With no tab selected (-1), or with more tabs than grids, the result is Nothing, and
        ' every caller checks for that.
        If TabControl2.SelectedIndex < 0 OrElse TabControl2.SelectedIndex >= G.Length Then Return Nothing
        Return G(TabControl2.SelectedIndex)
    End Function

    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' The combo's item index is taken as the tab index. Items beyond the tab count leave the
        ' tab unchanged, but the legend is still repainted.
        If ComboBox6.SelectedIndex >= 0 AndAlso ComboBox6.SelectedIndex < TabControl2.TabPages.Count Then TabControl2.SelectedIndex = ComboBox6.SelectedIndex
        BILGI_BOYA()
    End Sub

    Private Sub TabControl2_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl2.Selecting
        ' The inequality stops the two handlers from calling each other in a loop: the combo sets
        ' the tab, Selecting finds the combo already equal, and nothing more happens.
        If e.TabPageIndex >= 0 AndAlso e.TabPageIndex < ComboBox6.Items.Count AndAlso ComboBox6.SelectedIndex <> e.TabPageIndex Then ComboBox6.SelectedIndex = e.TabPageIndex
    End Sub

    ''' <summary>The filter of the listing: dates, branch (0 all) and posted or not (CB_Entegre: all, yes, no).</summary>
    Private Function Liste_Sart(ByVal Prm As List(Of Object), ByVal Tarih As String, ByVal Sube As String, ByVal MfTur As String) As String
        ' A document handed in from outside (GELEN_IDD) replaces the whole filter, so dates,
        ' branch and the posted filter are ignored.
        If GELEN_IDD <> 0 Then
            ' The table alias is taken from the date column up to and including the dot, e.g.
            ' "N.a_tarih" gives "N.", so the condition reads "N.a_id = @GID". Without a dot,
            ' IndexOf is -1 and the alias is empty.
            Dim A As String = Tarih.Substring(0, Tarih.IndexOf("."c) + 1)
            Prm.AddRange({"@GID", GELEN_IDD, "@GTUR", GELEN_TUR})
            ' The type condition is added only for a non-zero GELEN_TUR, but @GTUR is put into Prm
            ' in both cases.
            Return " AND " & A & "a_id = @GID" & If(GELEN_TUR <> 0, " AND " & A & "a_tur = @GTUR", "")
        End If
        ' Column names are joined into the SQL text, while values go only through Prm, a flat list
        ' of name and value pairs in order.
        Dim S As String = " AND " & Tarih & " BETWEEN @T1 AND @T2"
        Prm.AddRange({"@T1", Tarih_Prm(TbTarih1.TextBox1.Text), "@T2", Tarih_Prm(TbTarih2.TextBox1.Text)})
        ' If() turns a null SelectedValue into 0, and a branch of 0 means all branches. A caller
        ' passing an empty Sube gets no branch condition at all.
        If Sube <> "" AndAlso Val(If(ComboBox3.SelectedValue, 0).ToString) <> 0 Then
            S &= " AND " & Sube & " = @SUBE" : Prm.AddRange({"@SUBE", Val(ComboBox3.SelectedValue.ToString)})
        End If
        ' Index 1 keeps only posted documents and index 2 only unposted ones; ISNULL counts a null
        ' posting type as unposted. Index 0 adds no condition.
        If CB_Entegre.SelectedIndex = 1 Then S &= " AND ISNULL(" & MfTur & ", 0) <> 0"
        If CB_Entegre.SelectedIndex = 2 Then S &= " AND ISNULL(" & MfTur & ", 0) = 0"
        Return S
    End Function

    ''' <summary>Runs a listing and gives it the tick column and the error marker columns that the checks write "X" into.</summary>
    Private Function Liste_Al(ByVal SQL As String, ByVal Prm As List(Of Object), ParamArray Hatalar() As String) As DataTable
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray)
        ' DefaultValue is set only after the column has been added, so it covers rows added later.
        ' The loop below gives the rows already read their values.
        DT.Columns.Add("a_sec", GetType(Boolean)).DefaultValue = False
        For Each H As String In Hatalar
            ' A marker that the query already returns keeps its own column type, but it is still
            ' cleared to "" below.
            If Not DT.Columns.Contains(H) Then DT.Columns.Add(H, GetType(String)).DefaultValue = ""
        Next
        For Each R As DataRow In DT.Rows
            ' A single incoming document starts ticked, so it can be posted straight away; a
            ' normal listing starts with no rows ticked.
            R("a_sec") = (GELEN_IDD <> 0)
            For Each H As String In Hatalar
                ' Markers start empty. The checks write "X" into them, and Boya colours only an
                ' exact "X".
                R(H) = ""
            Next
        Next
        Return DT
    End Function

    ''' <summary>Cash collections, payments, transfers and cash in / out (29, 30, 72, 114, 115) with the cash box, customer and transfer box accounts.</summary>
    Private Sub Kasa_Listele()
        ' KUL.tper prefixes the document table and KUL.tfrm prefixes the card and chart of
        ' accounts tables.
        Dim F As String = KUL.tfrm, P As String = KUL.tper
        Dim Prm As New List(Of Object)
        ' Type 115 falls into the ELSE name. Left joins keep documents whose cash box, customer or
        ' accounts are missing, with null codes, so the checks can mark them instead of the rows
        ' dropping out. Both customer accounts (a_hpid and a_hpidsat) are joined.
        Dim SQL As String = "SELECT N.a_tur, N.a_id, N.mf_tur, N.mf_id," &
            " CASE N.a_tur WHEN 29 THEN N'Kasa Tahsilatı' WHEN 30 THEN N'Kasa Ödemesi' WHEN 72 THEN N'Kasa Virmanı' WHEN 114 THEN N'Kasa Nakit Girişi' ELSE N'Kasa Nakit Çıkışı' END AS a_adi," &
            " N.a_islemno, N.a_belgeno, N.a_tarih, N.a_ack, N.a_kasa_id, K.a_kod AS kasa_kod, K.a_adi AS kasa_adi, HK.a_kod AS kasamkod, HK.a_adi AS kasamadi," &
            " N.a_cari_id AS c_id, C.a_kod AS cari_kod, C.a_adi AS cari_adi, C.a_hpid, HA.a_kod AS aliskod, HA.a_adi AS alisadi, C.a_hpidsat, HB.a_kod AS satiskod, HB.a_adi AS satisadi," &
            " N.a_ckasa_id AS vkasa_id, VK.a_kod AS vkasa_kod, VK.a_adi AS vkasa_adi, HV.a_kod AS vkasamkod, HV.a_adi AS vkasamadi," &
            " N.a_mebla, N.a_did, N.a_dkur, N.a_vtarih" &
            " FROM " & P & "nakitgc AS N" &
            " LEFT OUTER JOIN " & F & "kasa AS K ON K.a_id = N.a_kasa_id LEFT OUTER JOIN " & F & "muhpln AS HK ON HK.a_id = K.a_hpid" &
            " LEFT OUTER JOIN " & F & "cari AS C ON C.a_id = N.a_cari_id LEFT OUTER JOIN " & F & "muhpln AS HA ON HA.a_id = C.a_hpid LEFT OUTER JOIN " & F & "muhpln AS HB ON HB.a_id = C.a_hpidsat" &
            " LEFT OUTER JOIN " & F & "kasa AS VK ON VK.a_id = N.a_ckasa_id LEFT OUTER JOIN " & F & "muhpln AS HV ON HV.a_id = VK.a_hpid" &
            " WHERE N.a_tur IN (29, 30, 72, 114, 115) AND N.a_kasa_id <> 0" & Liste_Sart(Prm, "N.a_tarih", "N.a_sube_id", "N.mf_tur") &
            " ORDER BY N.a_tarih, N.a_tur, N.a_id"
        ' Each marker named here matches a colour rule in XGrid3_XGrid_RowCellStyle.
        XGrid3.DataSource = Liste_Al(SQL, Prm, "hata", "hatak", "hatavk")
    End Sub

    ''' <summary>
    ''' Bank transactions (25-28, 65-67, 74, 90, 91, 97) with the bank's accounts (a_hpid, its cash
    ''' equivalents a_hpidhd, charges a_hpidmas), the row's own account (a_hplan_id, types 90 / 91), the
    ''' customer's and the cash box's (25 / 26) accounts; BANKA_KONTROL fills the transfer's other bank (67).
    ''' </summary>
    Private Sub Banka_Listele()
        Dim F As String = KUL.tfrm, P As String = KUL.tper
        Dim Prm As New List(Of Object)
        ' a_banka_id and a_cari_id each appear twice, under two names. The other bank's columns
        ' are constants (0 and N''), so they hold nothing until BANKA_KONTROL writes them. Type 97
        ' takes the ELSE name.
        Dim SQL As String = "SELECT N.a_tur, N.a_id, N.mf_tur, N.mf_id," &
            " CASE N.a_tur WHEN 25 THEN N'Bankadan Çekilen' WHEN 26 THEN N'Bankaya Yatırılan' WHEN 27 THEN N'Alınan Havale' WHEN 28 THEN N'Gönderilen Havale'" &
            " WHEN 65 THEN N'Kredi Kartı Satış' WHEN 66 THEN N'Banka Komisyon Kesintisi' WHEN 67 THEN N'Banka Virman Fişi' WHEN 74 THEN N'Kredi Kartı Alış (Bankadan Ödeme)'" &
            " WHEN 90 THEN N'Bankaya Para Girişi' WHEN 91 THEN N'Bankadan Para Çıkışı' ELSE N'Visa Tahsil Belgesi' END AS a_adi," &
            " N.a_islemno, N.a_belgeno, N.a_tarih, N.a_ack," &
            " N.a_banka_id, N.a_banka_id AS banka_id, B.a_kod AS banka_kod, B.a_adi AS banka_adi, HB0.a_kod AS bankamkod, HHD.a_kod AS bankahdmkod, HKOM.a_kod AS bankakomkod, HISL.a_kod AS bankaislkod," &
            " N.a_cari_id AS c_id, N.a_cari_id AS cari_id, C.a_kod AS cari_kod, C.a_adi AS cari_adi, C.a_hpid, HA.a_kod AS aliskod, HA.a_adi AS alisadi, C.a_hpidsat, HS.a_kod AS satiskod, HS.a_adi AS satisadi," &
            " N.a_kasa_id AS kasa_id, K.a_kod AS kasa_kod, K.a_adi AS kasa_adi, HK.a_kod AS kasamkod," &
            " 0 AS a_vbanka_id, N'' AS vbanka_kod, N'' AS vbanka_adi, N'' AS vbankamkod, N'' AS vbankamadi," &
            " N.a_mebla, N.a_did, N.a_dkur, N.a_vtarih" &
            " FROM " & P & "nakitgc AS N" &
            " LEFT OUTER JOIN " & F & "banka AS B ON B.a_id = N.a_banka_id LEFT OUTER JOIN " & F & "muhpln AS HB0 ON HB0.a_id = B.a_hpid" &
            " LEFT OUTER JOIN " & F & "muhpln AS HHD ON HHD.a_id = B.a_hpidhd LEFT OUTER JOIN " & F & "muhpln AS HKOM ON HKOM.a_id = B.a_hpidmas" &
            " LEFT OUTER JOIN " & F & "muhpln AS HISL ON HISL.a_id = N.a_hplan_id" &
            " LEFT OUTER JOIN " & F & "cari AS C ON C.a_id = N.a_cari_id LEFT OUTER JOIN " & F & "muhpln AS HA ON HA.a_id = C.a_hpid LEFT OUTER JOIN " & F & "muhpln AS HS ON HS.a_id = C.a_hpidsat" &
            " LEFT OUTER JOIN " & F & "kasa AS K ON K.a_id = N.a_kasa_id LEFT OUTER JOIN " & F & "muhpln AS HK ON HK.a_id = K.a_hpid" &
            " WHERE N.a_tur IN (25, 26, 27, 28, 65, 66, 67, 74, 90, 91, 97) AND N.a_banka_id <> 0" & Liste_Sart(Prm, "N.a_tarih", "N.a_sube_id", "N.mf_tur") &
            " ORDER BY N.a_tarih, N.a_tur, N.a_id"
        ' There are six markers, and the same names appear in XGrid4's colour rules.
        XGrid4.DataSource = Liste_Al(SQL, Prm, "hata", "hatak", "hatakasa", "hatahd", "hatakom", "hataisl")
    End Sub

    ''' <summary>
    ''' Cheque and note slips (csbmas, posted when a_muhtur is set) with their customer's accounts; the
    ''' bank, cash and earlier state columns start empty and CEK_SENET_KONTROL fills them from the slip's lines.
    ''' </summary>
    Private Sub CekSenet_Listele()
        Dim F As String = KUL.tfrm, P As String = KUL.tper
        Dim Prm As New List(Of Object)
        ' a_muhtur and a_muhid are renamed mf_tur and mf_id, so Boya's red rule and TSM_Muhasebe
        ' work on slips as they do on the other tabs. WHERE 1 = 1 lets Liste_Sart's tail start
        ' with AND.
        Dim SQL As String = "SELECT M.a_tur, M.a_id, M.a_muhtur AS mf_tur, M.a_muhid AS mf_id, N'Çek / Senet Bordrosu' AS a_adi, M.a_kod, M.a_tarih, M.a_aciklama," &
            " M.a_cid AS cari_id, C.a_kod AS cari_kod, C.a_adi AS cari_adi, HA.a_kod AS aliskod, HS.a_kod AS satiskod," &
            " 0 AS a_kasa_id, N'' AS kasa_kod, N'' AS kasa_adi, N'' AS kasamkod, N'' AS kasamadi," &
            " 0 AS a_banka_id, N'' AS banka_kod, N'' AS banka_adi, N'' AS bankamkod, N'' AS bankamadi," &
            " N'' AS bankatahkod, N'' AS bankatahadi, N'' AS bankatahskod, N'' AS bankatahsadi, N'' AS bankatemkod, N'' AS bankatemadi, N'' AS bankatemskod, N'' AS bankatemsadi," &
            " 0 AS oncekidrm, M.a_tutar" &
            " FROM " & P & "csbmas AS M" &
            " LEFT OUTER JOIN " & F & "cari AS C ON C.a_id = M.a_cid LEFT OUTER JOIN " & F & "muhpln AS HA ON HA.a_id = C.a_hpid LEFT OUTER JOIN " & F & "muhpln AS HS ON HS.a_id = C.a_hpidsat" &
            " WHERE 1 = 1" & Liste_Sart(Prm, "M.a_tarih", "M.a_subeid", "M.a_muhtur") &
            " ORDER BY M.a_tarih, M.a_tur, M.a_id"
        ' There are eight markers, one for each colour rule in XGrid5_XGrid_RowCellStyle.
        XGrid5.DataSource = Liste_Al(SQL, Prm, "hata", "hatakasa", "hatabanka", "hatacek", "hatasen", "hatatahcek", "hatatahsen", "hatakarsi")
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' The cursor is set busy here and reset at the end. The Catch keeps the reset reachable
        ' after a failed query.
        FARE(Me, 1)
        Try
            ' Each case compares the combo text with the translation of a type name in L_LISAN, so
            ' the combo's items must be filled with the same translated strings. The shared
            ' routines take the grid, the document type codes and the marker columns.
            Select Case ComboBox6.Text
                Case Sozlukde_Bul("Kasa İşlemleri", L_LISAN) : Kasa_Listele()
                Case Sozlukde_Bul("Banka İşlemleri", L_LISAN) : Banka_Listele()
                Case Sozlukde_Bul("Çek / Senet İşlemleri", L_LISAN) : CekSenet_Listele()
                Case Sozlukde_Bul("Alış Faturaları + İadeleri", L_LISAN) : Fatura_Listele(XGrid1, "17, 18, 20, 21, 22, 54, 71, 87", "hata", "hatas", "hatak", "hatav")
                Case Sozlukde_Bul("Satış Faturaları + İadeleri", L_LISAN) : Fatura_Listele(XGrid2, "10, 11, 12, 13, 14, 16, 70, 75", "hata", "hatas", "hatak", "hatav")
                Case Sozlukde_Bul("Üretimden Giriş", L_LISAN) : Fatura_Listele(XGrid13, "51", "hataal", "hataug")
                Case Sozlukde_Bul("Üretime Çıkış", L_LISAN) : Fatura_Listele(XGrid14, "52", "hataal", "hatauc")
                Case Sozlukde_Bul("Borç / Alacak Dekontları", L_LISAN) : Nakit_Listele(XGrid6, "23, 24", "hata", "hatai")
                Case Sozlukde_Bul("Personel İşlemleri", L_LISAN) : Nakit_Listele(XGrid12, "31, 32, 81", "hatap", "hatak", "hatab", "hatan")
                Case Sozlukde_Bul("Alınan Serbest Meslek Makbuzu", L_LISAN) : Smm_Listele()
                Case Sozlukde_Bul("Döviz Değerleme", L_LISAN) : Doviz_Listele()
                Case Else
                    ' A type with no listing routine only gets a message.
                    SORU("Bilgi", ComboBox6.Text & " : " & Sozlukde_Bul("bu evrak türü listelenemiyor.", L_LISAN), "T")
            End Select
        Catch ex As Exception
            ' A failure shows only its message, and the grid keeps its previous listing.
            MKUTU(ex.Message, "T", "Hata")
        End Try
        FARE(Me, 0)
    End Sub

    ''' <summary>+ Seç (True) and - Bırak (False): every row of the shown tab.</summary>
    Private Sub Hepsini_Sec(ByVal Deger As Boolean)
        Dim G As eyaz.XGrid = Sekme_Grid()
        If G Is Nothing Then Exit Sub
        ' SW is True only while these ticks are written by code.
        SW = True
        ' Row handles run from 0 to X_RowCount - 1 of the shown grid.
        For R As Integer = 0 To G.X_RowCount - 1
            G.GridView1.SetRowCellValue(R, "a_sec", Deger)
        Next
        SW = False
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Hepsini_Sec(True)
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Hepsini_Sec(False)
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        ' Closes the error panel that Panel5 holds.
        Panel5.Visible = False
    End Sub

    ''' <summary>
    ''' Entegrasyona Başla: the ticked rows of the type are checked (the bank's and the cheques' checks
    ''' mark what lacks an account and list it in DGV_Hata; then nothing is posted) and posted, and the
    ''' listing is read again so the posted rows show red.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim G As eyaz.XGrid = Sekme_Grid()
        If G Is Nothing OrElse TryCast(G.DataSource, DataTable) Is Nothing Then
            SORU("Uyarı", "Önce evrakları listeleyiniz.", "T")
            Exit Sub
        End If
        ' The ticked count comes from the DataTable itself, not from the grid's view.
        If CType(G.DataSource, DataTable).Select("a_sec = True").Length = 0 Then
            SORU("Uyarı", "Entegre edilecek evrak seçilmedi.", "T")
            Exit Sub
        End If
        If SORU("Soru ?", "Seçilen evraklar muhasebeleştirilsin mi ?", "EH") <> XL_Evet Then Exit Sub
        ' Errors from an earlier run are dropped, so only this run's checks can stop the posting.
        DT_Hata.Rows.Clear()
        Panel5.Visible = False
        FARE(Me, 1)
        Try
            Select Case ComboBox6.Text
                Case Sozlukde_Bul("Kasa İşlemleri", L_LISAN)
                    ' Cash documents have no check step here and are posted directly.
                    KASA_MUHASEBELES()
                Case Sozlukde_Bul("Banka İşlemleri", L_LISAN)
                    BANKA_KONTROL()
                    ' Posting runs only when the check added no error rows. Otherwise the marked
                    ' rows stay coloured and nothing is written.
                    If DT_Hata.Rows.Count = 0 Then BANKA_MUHASEBELES()
                Case Sozlukde_Bul("Çek / Senet İşlemleri", L_LISAN)
                    CEK_SENET_KONTROL()
                    If DT_Hata.Rows.Count = 0 Then CEK_SENET_MUHASEBELES()
                Case Else
                    ' A non-Nothing result from Belge_Satirlari means the type has line-based
                    ' posting. It is called again for each of the check and the posting.
                    If Belge_Satirlari() IsNot Nothing Then
                        Belge_Kontrol(G, Belge_Satirlari())
                        If DT_Hata.Rows.Count = 0 Then Belge_Muhasebeles(G, Belge_Satirlari())
                        ' Exit Select goes on to the batch step below, like the named cases.
                        Exit Select
                    End If
                    ' The cursor is reset here because Exit Sub skips the reset after the Try.
                    FARE(Me, 0)
                    SORU("Bilgi", ComboBox6.Text & " : " & Sozlukde_Bul("bu evrak türü entegre edilemiyor.", L_LISAN), "T")
                    Exit Sub
            End Select
            ' Toplu Entegrasyon: the staged lines of every ticked document post together, over their dates.
            Dim DT_T As DataTable = SQL_TABLO("SELECT MIN(a_tarih) AS T1, MAX(a_tarih) AS T2 FROM tbl_gmuhent", "DT", False, False, False)
            ' Example: staged lines dated on the 3rd and the 17th give T1 and T2 as those two
            ' dates. With ComboBox8 at index 1, MUH_MUHASEBELESTIR runs over that range. An empty
            ' T1 means no staged lines, and nothing runs.
            If ComboBox8.SelectedIndex = 1 AndAlso NULA(DT_T, 0, "T1") <> "" Then MUH_MUHASEBELESTIR(NULA(DT_T, 0, "T1"), NULA(DT_T, 0, "T2"), "")
            ' The extra step runs only when the shown grid is XGrid11, after its posting.
            If G Is XGrid11 Then Doviz_Satirlarini_Isle()
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        FARE(Me, 0)
        ' With errors, the listing is not read again, so the "X" markers and their colours stay
        ' visible to guide the fixes.
        If DT_Hata.Rows.Count <> 0 Then
            SORU("Uyarı", "Muhasebe karşılığı olmayan kayıtlar var. Entegrasyon yapılmadı.", "T")
            Exit Sub
        End If
        ' Reading the listing again runs the same type's Bul handler, so the newly posted rows
        ' come back with mf_tur set and show red.
        SimpleButton1_Click(sender, e)
        SORU("Bilgi", "Entegrasyon tamamlandı.", "T")
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    ''' <summary>The rules of the legend, later ones winning: posted red, then each missing account in its colour.</summary>
    Private Shared Sub Boya(ByVal G As eyaz.XGrid, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs, ParamArray Kurallar() As Object)
        ' Red for posted is applied first, and each later rule overrides it. In XGrid3, a posted
        ' row whose hatak is "X" shows magenta, not red.
        If G.X_NULN(e.RowHandle, "mf_tur") <> 0 Then e.Appearance.BackColor = Color.Red : e.Appearance.ForeColor = Color.Black
        For I As Integer = 0 To Kurallar.Length - 2 Step 2
            If G.X_NULA(e.RowHandle, CStr(Kurallar(I))) = "X" Then e.Appearance.BackColor = CType(Kurallar(I + 1), Color) : e.Appearance.ForeColor = Color.Black
        Next
    End Sub

    Private Sub XGrid3_XGrid_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid3.XGrid_RowCellStyle
        Boya(XGrid3, e, "hata", Color.Yellow, "hatak", Color.Magenta, "hatavk", Color.Magenta)
    End Sub

    Private Sub XGrid4_XGrid_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid4.XGrid_RowCellStyle
        ' Order decides overlaps: a row marked in both hatakasa and hataisl shows turquoise, the
        ' last matching rule.
        Boya(XGrid4, e, "hata", Color.Yellow, "hatak", Color.Magenta, "hatakasa", Color.Green, "hatahd", Color.Olive, "hatakom", Color.LawnGreen, "hataisl", Color.Turquoise)
    End Sub

    Private Sub XGrid5_XGrid_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid5.XGrid_RowCellStyle
        Boya(XGrid5, e, "hata", Color.Yellow, "hatacek", Color.Magenta, "hatasen", Color.Green, "hatatahcek", Color.Olive, "hatatahsen", Color.LawnGreen,
             "hatakasa", Color.Turquoise, "hatabanka", Color.SlateBlue, "hatakarsi", Color.HotPink)
    End Sub

    ''' <summary>A click on the tick cell flips it, as on the production tabs (XGrid13_XGrid_RowCellClick).</summary>
    Private Sub Tik_Tikla(ByVal G As eyaz.XGrid, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs)
        Dim Kolon_Adi As String = ""
        ' With no focused column, the exception is swallowed and the name stays "". The column's
        ' Name is compared, not its field name.
        Try : Kolon_Adi = G.GridView1.FocusedColumn.Name : Catch ex As Exception : End Try
        If e.Button = MouseButtons.Right Then
            ' A right click opens ContextMenuStrip1 at the click point on that grid and leaves the
            ' tick unchanged.
            ContextMenuStrip1.Show(G, New Point(e.X, e.Y))
        ElseIf Kolon_Adi = "a_sec" Then
            SW = True
            ' The new value is the negation of the clicked cell's value, written under SW like the
            ' other programmatic ticks.
            G.GridView1.SetRowCellValue(e.RowHandle, "a_sec", Not (e.CellValue = True))
            SW = False
        End If
    End Sub

    Private Sub XGrid1_XGrid_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        Tik_Tikla(XGrid1, e)
    End Sub

    Private Sub XGrid2_XGrid_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid2.XGrid_RowCellClick
        Tik_Tikla(XGrid2, e)
    End Sub

    Private Sub XGrid3_XGrid_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid3.XGrid_RowCellClick
        Tik_Tikla(XGrid3, e)
    End Sub

    Private Sub XGrid4_XGrid_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid4.XGrid_RowCellClick
        Tik_Tikla(XGrid4, e)
    End Sub

    Private Sub XGrid5_XGrid_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid5.XGrid_RowCellClick
        Tik_Tikla(XGrid5, e)
    End Sub

    ''' <summary>The grid whose view raised an event (the grids hand on their view as the sender).</summary>
    Private Function Gorunum_Grid(ByVal Gorunum As Object) As eyaz.XGrid
        For Each G As eyaz.XGrid In {XGrid1, XGrid2, XGrid3, XGrid4, XGrid5, XGrid6, XGrid7, XGrid8, XGrid9, XGrid10, XGrid11, XGrid12, XGrid13, XGrid14}
            ' The sender may be the grid itself or its GridView1, so either one is matched. A
            ' sender matching no grid gives Nothing.
            If G Is Gorunum OrElse G.GridView1 Is Gorunum Then Return G
        Next
        Return Nothing
    End Function

    Private Sub Diger_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid6.XGrid_RowCellClick, XGrid7.XGrid_RowCellClick, XGrid8.XGrid_RowCellClick, XGrid9.XGrid_RowCellClick, XGrid10.XGrid_RowCellClick, XGrid11.XGrid_RowCellClick, XGrid12.XGrid_RowCellClick
        ' The grid is found from the sender, because one handler serves seven grids.
        Tik_Tikla(Gorunum_Grid(sender), e)
    End Sub

    ''' <summary>The other tabs show posted documents in red and a row with a missing account (hata) in yellow.</summary>
    Private Sub Diger_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle, XGrid2.XGrid_RowCellStyle, XGrid6.XGrid_RowCellStyle, XGrid7.XGrid_RowCellStyle, XGrid8.XGrid_RowCellStyle, XGrid9.XGrid_RowCellStyle, XGrid10.XGrid_RowCellStyle, XGrid11.XGrid_RowCellStyle, XGrid12.XGrid_RowCellStyle
        Dim G As eyaz.XGrid = Gorunum_Grid(sender)
        ' XGrid1 and XGrid2 share one set of rules, and the last branch gives XGrid8, XGrid9 and
        ' XGrid10 only the yellow rule.
        If G Is XGrid1 OrElse G Is XGrid2 Then
            Boya(G, e, "hata", Color.Yellow, "hatak", Color.Magenta, "hatav", Color.Magenta, "hatas", Color.Green)
        ElseIf G Is XGrid6 Then
            Boya(G, e, "hata", Color.Yellow, "hatai", Color.HotPink)
        ElseIf G Is XGrid7 Then
            Boya(G, e, "hata", Color.Yellow, "hatak", Color.HotPink, "hatag", Color.Green)
        ElseIf G Is XGrid11 Then
            ' Here hatak paints red, the same colour as a posted row, and hataz paints yellow over
            ' it.
            Boya(G, e, "hatak", Color.Red, "hataz", Color.Yellow)
        ElseIf G Is XGrid12 Then
            Boya(G, e, "hatak", Color.Yellow, "hatab", Color.Magenta, "hatap", Color.Green, "hatan", Color.Olive)
        ElseIf G IsNot Nothing Then
            Boya(G, e, "hata", Color.Yellow)
        End If
    End Sub

    ''' <summary>Muhasebe Fişi (and a double click): the accounting voucher that the chosen document was posted to opens.</summary>
    Private Sub TSM_Muhasebe_Click(sender As Object, e As EventArgs) Handles TSM_Muhasebe.Click, XGrid1.XGrid_DoubleClick, XGrid2.XGrid_DoubleClick, XGrid3.XGrid_DoubleClick, XGrid4.XGrid_DoubleClick, XGrid5.XGrid_DoubleClick, XGrid6.XGrid_DoubleClick, XGrid7.XGrid_DoubleClick, XGrid8.XGrid_DoubleClick
        ' The row comes from the shown tab's grid, whichever of the grids or the menu raised the
        ' event.
        Dim G As eyaz.XGrid = Sekme_Grid()
        If G Is Nothing OrElse G.Rows.Count = 0 Then Exit Sub
        Dim MTUR As Long = G.X_NULN(G.X_Secili_Satir, "mf_tur")
        Dim MID As Long = G.X_NULN(G.X_Secili_Satir, "mf_id")
        ' Both the posting type and the voucher id must be non-zero. A row with only one of them
        ' set is treated as unposted.
        If MTUR = 0 Or MID = 0 Then
            SORU("Uyarı", "Seçilen evrak muhasebeleştirilmemiş.", "T")
            Exit Sub
        End If
        ' The name added here is not the one FormClosing removes; FormClosing removes this form's
        ' own entry.
        U_YONET.EKLE("Muhasebe İşlemleri")
        Dim F As New MUHFIS
        F.MdiParent = Me.MdiParent
        F.Show()
        ' The voucher is searched only after the form is shown, with the id first and the type
        ' second.
        F.MuhFis_Hizli_Bul(MID, CInt(MTUR))
    End Sub

    Private Sub MUH_ENTEGRE_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Muhasebe Entegrasyonu")
    End Sub

    ''' <summary>Kaynak Belgeyi Göster: seçili satırın belgesi kendi ekranında açılır (kasa, banka, çek / senet bordrosu, faturalar ve dekontlar).</summary>
    Private Sub TSM_Kaynak_Click(sender As Object, e As EventArgs) Handles TSM_Kaynak.Click
        Dim G As eyaz.XGrid = Sekme_Grid()
        If G Is Nothing OrElse G.Rows.Count = 0 Then Exit Sub
        ' a_tur and a_id of the selected row identify the document for the forms that search by
        ' type and id.
        Dim TUR As Long = G.X_NULN(G.X_Secili_Satir, "a_tur"), ID As Long = G.X_NULN(G.X_Secili_Satir, "a_id")
        Select Case ComboBox6.Text
            Case Sozlukde_Bul("Kasa İşlemleri", L_LISAN)
                Dim F As New KASA_ISLEM
                F.MdiParent = Me.MdiParent : F.Show() : F.HIZLI_BUL(TUR, ID)
            Case Sozlukde_Bul("Banka İşlemleri", L_LISAN)
                Dim F As New BANKA_ISLEM
                ' The bank form gets Button4 pressed after its search, as the invoice forms do
                ' below.
                F.MdiParent = Me.MdiParent : F.Show() : F.HIZLI_BUL(TUR, ID) : F.Button4.PerformClick()
            Case Sozlukde_Bul("Çek / Senet İşlemleri", L_LISAN)
                Dim F As New CEKSENBOMAS
                ' The slip form is opened by id alone, with "I" as the mode.
                F.MdiParent = Me.MdiParent : F.Show() : F.Duzelt_Incele("I", ID)
            Case Sozlukde_Bul("Alış Faturaları + İadeleri", L_LISAN)
                Dim F As New FATURA_AL
                ' The invoice is found by search fields, not by id. The type is ticked in CbMs1,
                ' and a_kod and the row's date (as both ends of the range) are filled before
                ' Button2_Click runs the search.
                F.MdiParent = Me.MdiParent : F.Show() : F.CbMs1.X_Temizle() : F.CbMs1.X_Sec(TUR, True)
                F.TextBox4.Text = G.X_NULA(G.X_Secili_Satir, "a_kod")
                F.TbTarih1.TextBox1.Text = G.X_NULA(G.X_Secili_Satir, "a_tarih") : F.TbTarih2.TextBox1.Text = F.TbTarih1.TextBox1.Text
                F.Button2_Click(sender, e) : F.Button4.PerformClick()
            Case Sozlukde_Bul("Satış Faturaları + İadeleri", L_LISAN)
                Dim F As New FATURA_SAT
                F.MdiParent = Me.MdiParent : F.Show() : F.CbMs1.X_Temizle() : F.CbMs1.X_Sec(TUR, True)
                F.TextBox4.Text = G.X_NULA(G.X_Secili_Satir, "a_kod")
                F.TbTarih1.TextBox1.Text = G.X_NULA(G.X_Secili_Satir, "a_tarih") : F.TbTarih2.TextBox1.Text = F.TbTarih1.TextBox1.Text
                F.Button2_Click(sender, e) : F.Button4.PerformClick()
            Case Sozlukde_Bul("Borç / Alacak Dekontları", L_LISAN)
                Dim F As New CARI_ISLEM
                F.MdiParent = Me.MdiParent : F.Show() : F.HIZLI_BUL(TUR, ID)
            ' Types with no source form, such as the self-employment receipts and the
            ' exchange-rate tab, only get a message.
            Case Else
                SORU("Bilgi", ComboBox6.Text & " : " & Sozlukde_Bul("bu evrak türü listelenemiyor.", L_LISAN), "T")
        End Select
    End Sub

    ''' <summary>Hata listesinde çift tık: muhasebe hesabı eksik olan kasa, banka ya da cari kartı açılır.</summary>
    Private Sub DGV_Hata_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV_Hata.XGrid_DoubleClick
        If DGV_Hata.Rows.Count = 0 Then Exit Sub
        ' The check routines fill DT_Hata's a_kod and a_tur, and a_tur must be "Kasa", "Banka" or
        ' "Cari" for a card to open. Any other value does nothing.
        Dim KOD As String = DGV_Hata.X_NULA(DGV_Hata.X_Secili_Satir, "a_kod")
        Select Case DGV_Hata.X_NULA(DGV_Hata.X_Secili_Satir, "a_tur")
            Case "Kasa"
                Dim F As New KASA
                F.MdiParent = Me.MdiParent : F.Show() : F.TextBox1.Text = KOD : F.B_BUL.PerformClick()
            Case "Banka"
                Dim F As New BANKA
                F.MdiParent = Me.MdiParent : F.Show() : F.TextBox1.Text = KOD : F.B_BUL.PerformClick()
            Case "Cari"
                Dim F As New CARI
                ' The customer form has S_Ekle_Click run before the code is typed and the search
                ' is run.
                F.MdiParent = Me.MdiParent : F.Show() : F.S_Ekle_Click(sender, e) : F.TextBox1.Text = KOD : F.B_BUL_Click(sender, e)
        End Select
    End Sub

    ''' <summary>Diğer sekmelerin ızgaralarında boşluk tuşu seçili satırın seçim kutusunu çevirir (tıklama gibi).</summary>
    Private Sub Diger_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid6.XGrid_KeyDown, XGrid7.XGrid_KeyDown, XGrid8.XGrid_KeyDown, XGrid9.XGrid_KeyDown, _
            XGrid10.XGrid_KeyDown, XGrid11.XGrid_KeyDown, XGrid12.XGrid_KeyDown, XGrid13.XGrid_KeyDown, XGrid14.XGrid_KeyDown
        If e.KeyCode <> Keys.Space Then Exit Sub
        ' If the sender matches no grid, the shown tab's grid is used.
        Dim G As eyaz.XGrid = If(Gorunum_Grid(sender), Sekme_Grid())
        ' Grids without a tick column, and grids not yet listed, are skipped.
        If G Is Nothing OrElse G.Rows.Count = 0 OrElse TryCast(G.DataSource, DataTable) Is Nothing OrElse Not CType(G.DataSource, DataTable).Columns.Contains("a_sec") Then Exit Sub
        SW = True
        ' A DBNull tick counts as False, so the first Space press ticks the row.
        G.GridView1.SetRowCellValue(G.X_Secili_Satir, "a_sec", Not CBool(If(IsDBNull(G.GridView1.GetRowCellValue(G.X_Secili_Satir, "a_sec")), False, G.GridView1.GetRowCellValue(G.X_Secili_Satir, "a_sec"))))
        SW = False
        ' Handled stops the grid from acting on the same Space press itself.
        e.Handled = True
    End Sub

    ''' <summary>Tarih kutularında Enter sıradaki kutuya geçer.</summary>
    Private Sub TbTarih_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TbTarih1.xEYAZ_KeyDown, TbTarih2.xEYAZ_KeyDown
        ' SelectNextControl moves forward through tab stops, into nested controls, and wraps after
        ' the last one. Handled keeps the Enter from reaching the date box.
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
    End Sub
End Class
