' Fills combo boxes with country, province, district and branch lists; each loader runs one query
' and passes the table to Liste_Bagla, which shows a_adi and keeps a_id as the value.
Imports eyaz.eyazdll4

Partial Public Class CARI_ADRES2

    Private Sub Liste_Bagla(ByVal CB As ComboBox, ByVal DT As DataTable)
        ' The old source is cleared first, so the member names are never checked against the
        ' previous table.
        CB.DataSource = Nothing
        CB.ValueMember = "a_id"
        CB.DisplayMember = "a_adi"
        CB.DataSource = DT
    End Sub

    ''' <summary>Ülkeler (tbl_ulke), sırasına ve adına göre.</summary>
    Sub ULKE_YUKLE(ByVal CB As ComboBox)
        Liste_Bagla(CB, SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM tbl_ulke ORDER BY a_sira, a_adi"))
    End Sub

    ''' <summary>Seçili ülkenin illeri (tbl_il.a_ulkeid).</summary>
    Sub IL_YUKLE(ByVal CB As ComboBox, ByVal Ulke_Id As Integer)
        ' The country id goes in as a parameter, and an id with no provinces leaves the list
        ' empty.
        Liste_Bagla(CB, SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM tbl_il WHERE a_ulkeid = @ULKE ORDER BY a_sira, a_adi", "@ULKE", Ulke_Id))
    End Sub

    ''' <summary>Seçili ilin ilçeleri (tbl_ilce.a_bid bağlı olduğu il).</summary>
    Sub ILCE_YUKLE(ByVal CB As ComboBox, ByVal Il_Id As Integer)
        Liste_Bagla(CB, SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM tbl_ilce WHERE a_bid = @IL ORDER BY a_sira, a_adi", "@IL", Il_Id))
    End Sub

    ''' <summary>Firmanın şubeleri.</summary>
    Sub SUBE_YUKLE(ByVal CB As ComboBox)
        Liste_Bagla(CB, SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "sube ORDER BY a_adi"))
    End Sub

End Class
