Imports eyaz.eyazdll4

Partial Module genel

    ''' <summary>
    ''' E-ticaret (parametre 058) açıkken siparişin (sipdet) stoklarının eldeki miktarını web mağazasına
    ''' (E_SQL, tbl_urun.a_stokmik) yazar; onay ve onay iptali aynı işi yapar, çünkü her ikisinde de
    ''' miktar stok kartından o anki haliyle okunur.
    ''' </summary>
    Public Sub ETICARET_SIPARIS_KONTROL(ByVal Tur As Long, ByVal Id As Long, ByVal Onay As Integer)
        Eticaret_Stok_Yansit(SqlServer.Veritabani.Tablo(B_SQL, "SELECT DISTINCT a_stok_id FROM " & KUL.tper & "sipdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur, "@ID", Id))
    End Sub

    ''' <summary>Satış belgesinin (stkcdet) stokları için ETICARET_SIPARIS_KONTROL'ün işi: web mağazasındaki miktar güncellenir.</summary>
    Public Sub ETICARET_BELGE_KONTROL(ByVal Tur As Long, ByVal Id As Long, ByVal Onay As Integer)
        Eticaret_Stok_Yansit(SqlServer.Veritabani.Tablo(B_SQL, "SELECT DISTINCT a_stok_id FROM " & KUL.tper & "stkcdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur, "@ID", Id))
    End Sub

    Private Sub Eticaret_Stok_Yansit(ByVal Stoklar As DataTable)
        If E_SQL = "" Then Exit Sub
        For Each R As DataRow In Stoklar.Rows
            Dim SID As Long = CLng(Val(R("a_stok_id") & ""))
            If SID = 0 Then Continue For
            Dim MIK As Double = NULD(SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kalan FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", SID), 0, "a_kalan")
            Try
                SqlServer.Veritabani.Calistir(E_SQL, "UPDATE tbl_urun SET a_stokmik = @MIK WHERE a_tsetid = @ID", "@MIK", MIK, "@ID", SID)
            Catch ex As Exception
                MKUTU(Sozlukde_Bul("E-ticaret stok miktarı güncellenemedi: ", L_LISAN) & ex.Message, "T", "Uyarı")
                Exit Sub
            End Try
        Next
    End Sub

End Module
