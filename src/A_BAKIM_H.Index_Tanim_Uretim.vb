Imports eyaz.eyazdll4

Partial Public Class A_BAKIM_H

    ''' <summary>
    ''' 21- SQL Db İndexleri Oluştur: every table of the database gets an index on the key its rows
    ''' are found by, (a_tur, a_id) where it has both, else a_id. An index that is there already is
    ''' left as it is (its CREATE fails and is passed over).
    ''' </summary>
    Sub Index_Olustur()
        Dim Tablolar As DataTable = SQL_TABLO("SELECT name, id FROM sysobjects WHERE (xtype = N'U') ORDER BY name", "T", False, False, False)
        Dim Sayi As Integer = 0
        For I As Integer = 0 To Tablolar.Rows.Count - 1
            Dim Ad As String = NULA(Tablolar, I, "name")
            Dim Kolonlar As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT name FROM syscolumns WHERE id = @ID", "@ID", NULN(Tablolar, I, "id"))
            Dim Var = Kolonlar.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("name")).ToLowerInvariant).ToList
            Dim Anahtar As String
            If Var.Contains("a_tur") AndAlso Var.Contains("a_id") Then
                Anahtar = "a_tur, a_id"
            ElseIf Var.Contains("a_id") Then
                Anahtar = "a_id"
            Else
                Continue For
            End If
            If SQL_KOS("CREATE INDEX IX_" & Ad & " ON " & Ad & " (" & Anahtar & ")", False) Then Sayi += 1
        Next
        N_Text(TLOG, Sayi & " index oluşturuldu.")
    End Sub

    ''' <summary>
    ''' 19- Cari Hesap Gruplarını Güncelle: every account group written on an account card (cari.a_hgrp)
    ''' that the group list (carihg) lacks is added to it, as GRUP_GUNCELLE does for the stock groups.
    ''' </summary>
    Sub Cari_GRP_Guncelle()
        N_Text(TLOG, "Cari hesap grupları güncelleniyor.")
        Tanim_Tamamla("a_hgrp", "carihg")
    End Sub

    ''' <summary>20- Cari Hesap Türlerini Güncelle: the account types of the cards (cari.a_htur) into the type list (cariht).</summary>
    Sub Cari_TUR_Guncelle()
        N_Text(TLOG, "Cari hesap türleri güncelleniyor.")
        Tanim_Tamamla("a_htur", "cariht")
    End Sub

    Private Sub Tanim_Tamamla(ByVal Kolon As String, ByVal Liste As String)
        Dim SQL As String = "SELECT DISTINCT C." & Kolon & " AS a_adi FROM " & KUL.tfrm & "cari AS C LEFT OUTER JOIN " & KUL.tfrm & Liste & " AS L ON C." & Kolon & " = L.a_adi" &
                            " WHERE L.a_adi IS NULL AND C." & Kolon & " IS NOT NULL AND C." & Kolon & " <> @BOS"
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@BOS", "")
        For I As Integer = 0 To DT.Rows.Count - 1
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & Liste & " (a_adi) VALUES (@ADI)", "@ADI", NULA(DT, I, "a_adi"))
        Next
        N_Text(TLOG, DT.Rows.Count & " kayıt eklendi.")
    End Sub

    ''' <summary>
    ''' 22- Üretim G / Ç Fişleri Fiyat Güncellemesi: a production run writes a consumption slip (type 52,
    ''' a_bno 'UCF-' + document number) and an entry slip (type 51, 'UGF-' + the same number). Each
    ''' consumption line is valued again at quantity times unit price and its slip total summed; the
    ''' entry slip takes that total, and its product line the total over the quantity as unit price.
    ''' </summary>
    Sub Uretim_GC_FiyGun()
        N_Text(TLOG, "Üretim giriş / çıkış fişlerinin fiyatları güncelleniyor.")
        Dim P As String = KUL.tper
        Dim Cikislar As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_bno FROM " & P & "stkhmas WHERE a_tur = 52")
        Dim Sayi As Integer = 0
        For I As Integer = 0 To Cikislar.Rows.Count - 1
            Dim CID As Long = NULN(Cikislar, I, "a_id")
            Dim Bno As String = NULA(Cikislar, I, "a_bno")
            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & P & "stkhdet SET a_tutar = a_mik * a_brmfiy WHERE a_tur = 52 AND a_id = @ID", "@ID", CID)
            Dim Toplam As Double = Val(Convert.ToString(Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT SUM(a_tutar) FROM " & P & "stkhdet WHERE a_tur = 52 AND a_id = @ID", "@ID", CID), Globalization.CultureInfo.InvariantCulture))
            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & P & "stkhmas SET a_tuttop = @TOP WHERE a_tur = 52 AND a_id = @ID", "@TOP", Toplam, "@ID", CID)
            If Not Bno.StartsWith("UCF-") Then Continue For
            Dim Giris As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & P & "stkhmas WHERE a_tur = 51 AND a_bno = @BNO", "@BNO", "UGF-" & Bno.Substring(4))
            For J As Integer = 0 To Giris.Rows.Count - 1
                Dim GID As Long = NULN(Giris, J, "a_id")
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & P & "stkhmas SET a_tuttop = @TOP WHERE a_tur = 51 AND a_id = @ID", "@TOP", Toplam, "@ID", GID)
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & P & "stkhdet SET a_tutar = @TOP, a_brmfiy = CASE WHEN a_mik <> 0 THEN @TOP / a_mik ELSE 0 END WHERE a_tur = 51 AND a_id = @ID",
                                                     "@TOP", Toplam, "@ID", GID)
                Sayi += 1
            Next
        Next
        N_Text(TLOG, Sayi & " üretim fişi güncellendi.")
    End Sub
End Class
