' Drives a sales-report form. GIZLE_GOSTER turns the filter controls on or off and sets the
' description label to match the report title chosen in ComboBox4. The other routines query lookup
' tables and load their rows into filter lists. GIZLE_GOSTER first disables every filter it
' manages and clears Label11, then enables only the set for the matched title, so a repeated call
' leaves nothing behind from the previous selection. Each loader builds a SELECT against a table
' named by a KUL prefix joined to a fixed suffix, fetches it with SQL_TABLO, and hands an id
' column and a name column to the target control; SatisFatGetir reads maxid rows too, but returns
' their ids as one string instead of filling a control.
Imports eyaz.eyazdll4
Imports System.Data
Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two phases: a reset that disables all the filters it manages, then a Select Case
    ''' that re-enables the ones the chosen report uses. A control that neither phase enables stays
    ''' disabled. A control added to a case must also be added to the reset, or it keeps whatever
    ''' Enabled state an earlier selection gave it.
    ''' </summary>
    Public Sub GIZLE_GOSTER()
        Me.TbTarih1.Enabled = False
        Me.TbTarih2.Enabled = False
        Me.CbM_Belge.Enabled = False
        Me.CbM_Depo.Enabled = False
        Me.CbMs_Personel.Enabled = False
        Me.ComboBox8.Enabled = False
        Me.TextBox1.Enabled = False

        Me.CheckBox1.Enabled = False
        Me.STOK.Enabled = False
        Me.YAYINCI.Enabled = False
        Me.YAZAR.Enabled = False
        Me.CARI.Enabled = False
        Me.TbTarih3.Enabled = False
        Me.TbTarih4.Enabled = False
        ' Clearing the label here leaves it empty for titles whose case sets no text, such as
        ' "Yayın Evi Satış Toplamları", "Yazar Satış Toplamları" and "İade Edilebilecek Ürünler",
        ' as well as Case Else.
        Me.Label11.Text = ""
        Me.Stextbox1.Enabled = False
        Me.Stextbox2.Enabled = False
        Me.ComboBox10.Enabled = False
        Me.CheckBox3.Enabled = False
        Me.CbMs2.Enabled = False
        ' Each Case is an exact equality test between ComboBox4.Text and the value Sozlukde_Bul
        ' returns for a title and L_LISAN, tried in order. The first equal case wins, so if two
        ' titles returned the same text only the earlier one could be reached. Because the test is
        ' equality and not a prefix match, "En Çok Satılanlar + Depo Girişleri" cannot be confused
        ' with "En Çok Satılanlar". Any text that matches no case falls to Case Else.
        Select Case ComboBox4.Text
            Case Sozlukde_Bul("Ürün Satış ve Tahsilat Dağılımı", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Ürün Satış ve Tahsilat Dağılımı", L_LISAN)
            Case Sozlukde_Bul("Müşteri Brüt Karlılık Durumu", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.CARI.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen kriterlerdeki müşteriye yapılan satışların maliyetlere göre karlılıklarını gösterir.", L_LISAN)
                ' ComboBox10 is enabled only in this case and in "Satış Ciro Raporu".
                Me.ComboBox10.Enabled = True
            Case Sozlukde_Bul("Ödeme Türüne Göre Satışlar", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Ödeme Türüne Göre Satışlar Listesi", L_LISAN)

            Case Sozlukde_Bul("Yayın Evi Satış Toplamları", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.CARI.Enabled = True
            Case Sozlukde_Bul("Yazar Satış Toplamları", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
            ' This report uses the second date pair, TbTarih3/TbTarih4, and leaves
            ' TbTarih1/TbTarih2 disabled. It is also the only specific case without CbM_Belge.
            Case Sozlukde_Bul("İade Edilebilecek Ürünler", L_LISAN)
                Me.TbTarih3.Enabled = True
                Me.TbTarih4.Enabled = True
                Me.CARI.Enabled = True
                Me.YAYINCI.Enabled = True
                Me.YAZAR.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.STOK.Enabled = True
            Case Sozlukde_Bul("Günlük Gruplu Satışlar", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen tarih aralığında seçilen depodaki stok satışlarını stok grubu bazında parasal tutar toplamları olarak gösterir.", L_LISAN)
            Case Sozlukde_Bul("Günlük KVDli Satışlar", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen tarih aralığındaki satışları kdv oranına göre gruplayarak kdv tutarlarını görüntüler. ", L_LISAN)
            Case Sozlukde_Bul("Günlük Toplam Satışlar Depolu", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Satışları depo ve ödeme türüne (Nakit,Kredi v.s) göre gruplayarak parasal toplamlarını görüntüler. ", L_LISAN)

            Case Sozlukde_Bul("Günlük Toplam Satışlar Şubeli", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Satışları Şube ve ödeme türüne (Nakit,Kredi v.s) göre gruplayarak parasal toplamlarını görüntüler. ", L_LISAN)
            Case Sozlukde_Bul("Günlük Detaylı Satışlar", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.YAYINCI.Enabled = True
                Me.YAZAR.Enabled = True
                Me.CARI.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen kriterlerdeki satışların ürün, miktar tutar v.s. gibi özelliklerine göre detaylı listesini görüntüler.", L_LISAN)
            ' Enables the same filters as "En Çok Satılanlar" below except CbMs2, which only that
            ' case enables.
            Case Sozlukde_Bul("En Çok Satılanlar + Depo Girişleri", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.YAYINCI.Enabled = True
                Me.YAZAR.Enabled = True
                Me.CARI.Enabled = True
                Me.Stextbox1.Enabled = True
                Me.Stextbox2.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Satış miktarlarını büyükten küçüğe 9..0 sıralayarak çok satan ürünleri miktar ve tutar olarak görüntüler. Bunlara Depo Giriş Miktarlarını Ekler.", L_LISAN)

            Case Sozlukde_Bul("En Çok Satılanlar", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.YAYINCI.Enabled = True
                Me.YAZAR.Enabled = True
                Me.CARI.Enabled = True
                Me.Stextbox1.Enabled = True
                Me.Stextbox2.Enabled = True
                ' This is the only case that enables CbMs2.
                Me.CbMs2.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Satış miktarlarını büyükten küçüğe 9..0 sıralayarak çok satan ürünleri miktar ve tutar olarak görüntüler.", L_LISAN)

            ' Unlike most sales lists, this one enables no item filters (STOK, YAYINCI, YAZAR,
            ' CARI), only dates, document type and depot.
            Case Sozlukde_Bul("Satılmayanlar", L_LISAN)
                Me.CbM_Belge.Enabled = True

                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen tarihler arasında ürünler içinden satış hareketi görmeyenleri bularak listeler.", L_LISAN)
            ' Shares its filter set and Label11 text with "Günlük Satılan Ürünler" below; only the
            ' title differs.
            Case Sozlukde_Bul("Günlük Satılan Ürünler Gruplu Liste", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Stextbox1.Enabled = True
                Me.Stextbox2.Enabled = True

                Me.Label11.Text = Sozlukde_Bul("Ürünleri guruplandırmaksızın tarih ve saat de gözönünde tutularak tüm satış hareketlerini listeler.", L_LISAN)
            Case Sozlukde_Bul("Günlük Satılan Ürünler", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Stextbox1.Enabled = True
                Me.Stextbox2.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Ürünleri guruplandırmaksızın tarih ve saat de gözönünde tutularak tüm satış hareketlerini listeler.", L_LISAN)
            ' All personnel reports enable CbMs_Personel. This one, "Müşteri Gruplu" and "Personel
            ' Satış Listesi" leave CbM_Depo disabled, while "Detayları", "Detayları Faturalı" and
            ' "Toplamları" enable it.
            Case Sozlukde_Bul("Personel Satışları Müşteri + Gün Gruplu", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbMs_Personel.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen tarihler arası satışı yapan eleman bazında Müşteri + Gün Gruplu  satış toplam tutarlarını görüntüler.", L_LISAN)

            Case Sozlukde_Bul("Personel Satışları Müşteri Gruplu", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbMs_Personel.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen tarihler arası satışı yapan eleman bazında Müşteri Gruplu satış toplam tutarlarını görüntüler.", L_LISAN)

            Case Sozlukde_Bul("Personel Satış Listesi", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbMs_Personel.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen tarihler arası satışı yapan eleman bazında satış toplam tutarlarını görüntüler.", L_LISAN)
            Case Sozlukde_Bul("Personel Satış Detayları", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbMs_Personel.Enabled = True
                Me.CbM_Depo.Enabled = True
                ' STOK is enabled for this report but not for the "Faturalı" variant that follows.
                Me.STOK.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen tarihler arası satışı yapan eleman bazında satış detaylarını görüntüler.", L_LISAN)
            Case Sozlukde_Bul("Personel Satış Detayları Faturalı", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbMs_Personel.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen tarihler arası satışı yapan eleman bazında satış detaylarını fatura bazında görüntüler.", L_LISAN)

            Case Sozlukde_Bul("Personel Satış Toplamları", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbMs_Personel.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen tarihler arası satışı yapan eleman bazında satış detaylarınının toplamını görüntüler.", L_LISAN)

            Case Sozlukde_Bul("Banka Bazında Satışlar", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Kredi kartı ile peşin ödemeli (kapalı) yapılan satışları banka hesapları bazında tutar olarak gürüntüler.", L_LISAN)

            ' This is the widest specific case, enabling both date pairs, ComboBox8, TextBox1 and
            ' CheckBox1. It is also the only case that enables CheckBox3. CbM_Belge stays disabled
            ' here.
            Case Sozlukde_Bul("Stok Alış Satış Miktarları", L_LISAN)
                Me.CheckBox3.Enabled = True

                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.ComboBox8.Enabled = True
                Me.TextBox1.Enabled = True
                Me.YAYINCI.Enabled = True
                Me.YAZAR.Enabled = True
                Me.CARI.Enabled = True
                Me.CheckBox1.Enabled = True
                Me.TbTarih3.Enabled = True
                Me.TbTarih4.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Belirtilen iki tarih arasında alınmış olup, belirtilen başka bir tarih aralığında verilen koşul nispetinde satışı olan olmayan ürünleri listeleri miktar ve tutar olarak listeler.", L_LISAN)
            Case Sozlukde_Bul("Stok Gruplu Müşteri Satışları", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Verilen tarihler arası seçilen stok grubuna ait ürünler kimlere satılmış.", L_LISAN)
            Case Sozlukde_Bul("İskontolu Satışlar Raporu", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Satışlarda Yapılan İskontolar", L_LISAN)

            Case Sozlukde_Bul("Satış Ciro Raporu", L_LISAN)
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.ComboBox10.Enabled = True
                Me.Label11.Text = Sozlukde_Bul("Satışların Ciro ve Kar Durumu", L_LISAN)
                Me.CARI.Enabled = True
            ' Reached when the text matches no title. It enables every reset control except
            ' Stextbox1, Stextbox2, ComboBox10, CheckBox3 and CbMs2, and leaves Label11 empty.
            Case Else
                Me.TbTarih1.Enabled = True
                Me.TbTarih2.Enabled = True
                Me.CbM_Belge.Enabled = True
                Me.CbM_Depo.Enabled = True
                Me.CbMs_Personel.Enabled = True
                Me.ComboBox8.Enabled = True
                Me.TextBox1.Enabled = True
                Me.YAYINCI.Enabled = True
                Me.YAZAR.Enabled = True
                Me.CARI.Enabled = True
                Me.CheckBox1.Enabled = True
                Me.TbTarih3.Enabled = True
                Me.TbTarih4.Enabled = True
                Me.STOK.Enabled = True
                Me.Label11.Text = ""

        End Select

    End Sub

    ''' <summary>
    ''' Joins the a_id of every maxid row with a_tur 'SCFAT' and a_deger -1 into one comma-separated
    ''' string, in whatever row order SQL_TABLO returns, since the query has no ORDER BY. For
    ''' example, ids 3, 7 and 9 give " 3 , 7 , 9", a single row gives " 3", and no rows give an
    ''' empty string.
    ''' </summary>
    Private Function SatisFatGetir() As String
        Dim sqls As String = ""
        Dim dtn As New DataTable
        Dim i As Integer = 0
        Dim mevcFA As String = ""
        sqls = ""
        sqls = "SELECT     a_id, a_adi"
        ' The table name is the KUL.tper prefix concatenated directly with "maxid"; no separator
        ' is inserted here.
        sqls &= " FROM " & KUL.tper & "maxid"
        sqls &= " WHERE     (a_tur = 'SCFAT') AND (a_deger = -1)"
        dtn = SQL_TABLO(sqls, "F", False, False, False)
        For i = 0 To dtn.Rows.Count - 1
            ' Each id is preceded by a space, so the result always starts with a space when at
            ' least one row exists.
            mevcFA &= " " & NULN(dtn, i, "a_id")
            ' The separator is appended after every id but the last, which is why no trailing
            ' comma appears.
            If i <> dtn.Rows.Count - 1 Then
                mevcFA &= " ,"
            End If
        Next
        Return mevcFA
    End Function
    ''' <summary>
    ''' Fills cb with stoktur rows whose a_akpas is 1, sorted by name. It passes 0 and XL_Tumu
    ''' through to LCD_doldur unchanged, the same arguments personel_doldur and odemeturu_doldur
    ''' use.
    ''' </summary>
    Sub grup_doldur(ByRef cb As ComboBox)
        Dim Sqlc As String

        Dim tavlo As New DataTable
        Sqlc = ""
        ' The aliases id and adi are the column names handed to LCD_doldur below; renaming one
        ' side without the other would break the load.
        Sqlc = "SELECT a_id AS id, a_adi AS adi"
        Sqlc &= " FROM " & KUL.tfrm & "stoktur"
        Sqlc &= " WHERE a_akpas= 1"
        Sqlc &= " ORDER BY a_adi"
        tavlo = SQL_TABLO(Sqlc, "T", False, False, False)
        LCD_doldur(tavlo, "id", "adi", cb, 0, XL_Tumu)
    End Sub
    ''' <summary>
    ''' Same shape as grup_doldur but reads the personel table, keeping only rows whose a_statu
    ''' equals XL_Aktif.
    ''' </summary>
    Sub personel_doldur(ByRef cb As ComboBox)
        Dim Sqlc As String
        Dim tavlo As New DataTable
        Sqlc = ""
        Sqlc = "SELECT a_id AS id, a_adi AS adi"
        Sqlc &= " FROM " & KUL.tfrm & "personel"
        ' XL_Aktif is spliced into the statement as an N'' Unicode literal, so the stored status
        ' text must equal that value for a row to be listed.
        Sqlc &= " WHERE a_statu = N'" & XL_Aktif & "'"
        Sqlc &= " ORDER BY a_adi"
        tavlo = SQL_TABLO(Sqlc, "T", False, False, False)
        LCD_doldur(tavlo, "id", "adi", cb, 0, XL_Tumu)
    End Sub
    ''' <summary>
    ''' Fills CbM_Belge itself rather than a passed-in control, using the Ekle_Data call with a_id
    ''' as value and a_adi as text. It reads both SCFAT and SGFAT rows, a wider set than
    ''' SatisFatGetir, sorted by a_adi.
    ''' </summary>
    Public Sub tur_doldur()
        Dim Sqle As String
        Dim tavlo As New DataTable
        Sqle = "Select a_gc, a_id, a_kod, a_adi"
        Sqle &= " From " & KUL.tper & "maxid"
        Sqle &= " Where  a_tur IN( 'SCFAT','SGFAT') AND a_deger=-1"
        Sqle &= " Order By a_adi"
        tavlo = SQL_TABLO(Sqle, "T", False, False, False)
        CbM_Belge.Ekle_Data(tavlo, "a_id", "a_adi", True)
    End Sub
    ''' <summary>
    ''' Loads every odetur row with no filter. Unlike the other loaders it sorts by a_id, so the
    ''' list follows id order instead of alphabetical order. It names the raw a_id and a_adi columns
    ''' to LCD_doldur instead of aliases.
    ''' </summary>
    Public Sub odemeturu_doldur(ByRef cb As ComboBox)
        Dim Sqlc As String
        Dim tavlo As New DataTable
        Sqlc = ""
        Sqlc = "SELECT a_id, a_adi"
        Sqlc &= " FROM " & KUL.tfrm & "odetur"
        Sqlc &= " ORDER BY a_id"
        tavlo = SQL_TABLO(Sqlc, "T", False, False, False)
        LCD_doldur(tavlo, "a_id", "a_adi", cb, 0, XL_Tumu)
    End Sub


End Class
