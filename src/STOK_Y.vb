' Builds the column layout of a stock list grid held in DGV1. Each X_Kolon_Ekle call adds one
' column with a caption and a bound field name, and numeric fields also get a display format. Two
' book-related columns appear only when the user's activity setting matches a dictionary entry.
' The Internet checkbox column a_int is computed from a_intyay by an expression. Once every column
' is in place, the grid's design loading runs and multi-row selection is switched on.
Imports DevExpress.XtraGrid
Imports eyaz

Partial Public Class STOK_Y
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid whose columns Kolon_Yukle builds; its GridView1 is the view that column lookups and
    ''' selection options are set on.
    ''' </summary>
    Friend WithEvents DGV1 As eyaz.XGrid

    ''' <summary>
    ''' Must run before the grid is used, since it adds all columns and then calls X_Tasarim_Yukle,
    ''' which comes after the column list is complete.
    ''' </summary>
    Sub Kolon_Yukle()

        ' A single bold 10-point Arial font instance is created once and passed as the last
        ' argument of every column call, so all columns share the same font.
        Dim a_tahoma As New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Bold)

        ' Text columns all pass "T" as the type, blank format arguments and 0, and the same
        ' WhiteSmoke and DimGray color pair.
        DGV1.X_Kolon_Ekle("T", 0, "Stok Kodu", "a_kod", 120, 50,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 1, "Stok Adı", "a_adi", 150, 200,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 2, "Türü", "a_tur", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 3, "Stok Id", "a_id", 5, 20,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        ' Quantity shows grouping and up to three decimals, so 1234.5 displays as 1,234.5 in
        ' invariant notation and a whole 12 as 12.
        DGV1.X_Kolon_Ekle("T", 4, "Miktar", "a_kalan", 70, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 5, "Barkod", "a_barkod", 70, 30,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 6, "Özel Kodu", "a_okod", 90, 50,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        ' Price format forces two decimals, so 1234.5 displays as 1,234.50 in invariant notation.
        DGV1.X_Kolon_Ekle("T", 7, "Alış Fiyatı", "a_afiyat", 5, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 8, "Alış Döviz", "Al_Fiy_Kur", 50, 30,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        DGV1.X_Kolon_Ekle("T", 9, "Satış Fiyatı", "a_sfiyat", 120, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 10, "Satış Döviz", "Sat_Fiy_Kur", 50, 30,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        DGV1.X_Kolon_Ekle("T", 11, "Grup (1)", "a_grup1", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 12, "Grup (2)", "a_grup2", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 13, "Grup (3)", "a_grup3", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        ' The author and publisher columns are added only when KUL.PRM_Faliyet equals the text
        ' that Sozlukde_Bul returns for "Kitap Kırtasiye" in language L_LISAN; otherwise the
        ' column indexes jump from 13 to 16.
        If KUL.PRM_Faliyet = Sozlukde_Bul("Kitap Kırtasiye", L_LISAN) Then
            DGV1.X_Kolon_Ekle("T", 14, "Eser Sahibi", "yazar_adi", 120, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
            DGV1.X_Kolon_Ekle("T", 15, "Yayıncısı", "yayin_adi", 120, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        End If

        DGV1.X_Kolon_Ekle("T", 16, "Alternatif Adı", "a_aadi", 150, 200,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        DGV1.X_Kolon_Ekle("T", 17, "Markası", "a_marka", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 18, "Modeli", "a_model", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 20, "Grup (4)", "a_grup4", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 21, "Grup (5)", "a_grup5", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 22, "Grup (6)", "a_grup6", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        DGV1.X_Kolon_Ekle("T", 23, "Birim", "a_birim", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        DGV1.X_Kolon_Ekle("T", 24, "Özel Fiyat (1)", "a_ofiyat1", 90, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 25, "Özel Fiyat (2)", "a_ofiyat2", 90, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 26, "Özel Fiyat (3)", "a_ofiyat3", 90, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 27, "Özel Fiyat (4)", "a_ofiyat4", 90, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 28, "Özel Fiyat (5)", "a_ofiyat5", 90, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 29, "Özel Fiyat (6)", "a_ofiyat6", 90, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)


        DGV1.X_Kolon_Ekle("T", 30, "Renk", "a_renkadi", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 31, "Beden", "a_beden", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        DGV1.X_Kolon_Ekle("T", 32, "Kavala", "a_kavala", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        DGV1.X_Kolon_Ekle("T", 33, "Renk Kod", "a_renk", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        DGV1.X_Kolon_Ekle("T", 34, "Stok Tipi S/A/T", "a_reftip", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 35, "Ref.Stok Id", "a_refstokid", 5, 20,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        ' Incoming and outgoing quantities use the same three-decimal format as Miktar.
        DGV1.X_Kolon_Ekle("T", 36, "Grş Miktar", "a_giren", 70, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 37, "Çkş Miktar", "a_cikan", 70, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 38, "Alımlar Hesabı", "a_malimadi", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 39, "Satışlar Hesabı", "a_msatis", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 40, "Üretimden Giriş", "a_muretim_girisadi", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 41, "Alım iadeleri", "a_malim_iade", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 42, "Diğer Girişler", "a_mdiger_girisadi", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 43, "Sarflar", "a_msarfadi", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 44, "Fireler", "a_mfireadi", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 45, "Satış İadeleri", "a_msatis_iadeadi", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 46, "Alınan Fiyat Farkı", "a_mafiyatfarkiadi", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 47, "Verilen Fiyat Farkı", "a_msfiyatfarkiadi", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 48, "Alış Kdv %", "a_alkdvor", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)
        DGV1.X_Kolon_Ekle("T", 49, "Satış  Kdv %", "a_sakdvor", 90, 100,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        ' The raw a_intyay field gets its own checkbox column so that the expression on a_int can
        ' read its value.
        DGV1.X_Kolon_Ekle("CH", 50, "Internet", "a_intyay", 5, 20,,, 0, True, False, Color.WhiteSmoke, Color.DimGray, , a_tahoma)


        DGV1.X_Kolon_Ekle("CH", 50, "Internet", "a_int", 5, 20,,, 0, True, True, Color.WhiteSmoke, Color.DimGray, , a_tahoma)

        ' Looked up by field name, so this line must stay after the a_int column is added. The
        ' expression gives True only when a_intyay is exactly 1, so 0 or 2 both show as False.
        DGV1.GridView1.Columns("a_int").UnboundExpression = "Iif([a_intyay]==1, True , False)"

        ' Called only after every column and the a_int expression have been set.
        DGV1.X_Tasarim_Yukle()
        ' Several stocks are picked at once (the documents add each selected one as a line), and the list is emptied by
        ' selecting all its rows and deleting them.
        DGV1.GridView1.OptionsSelection.MultiSelect = True
    End Sub

End Class
