' This part of the stock-count form holds three operations. It imports "code, quantity" text lines
' into the open count document, either adding to an existing line or inserting a new one. It
' recalculates the expected quantity of every line. It reloads the line grid. Expected stock is
' always receipts minus issues, which Stok_Gir_Mik and Stok_Cik_Mik compute from stkhdet for the
' count date and the warehouse in HL_LISTE1.T_Kod.Tag. Both the import and the recalculation write
' stsaydet directly and finish with Detay_Yukle, so DGV2 shows the stored result.
Imports eyaz.eyazdll4

Partial Public Class STOK_SAYIM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These three options choose the field separator of the imported file.
    ''' </summary>
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        '=======================================================================================
        'DISARIDAK DOSYADAN STOK KODU VE MİKTAR BİLGİSİNİ OKUR

        If Button1.Text = eyaz.eyazdll4.XL_ONAYIPTAL Then
            eyaz.eyazdll4.MKUTU("Onaylı Belgede Stok Seçilemez.", "T", "Uyarı")
            Exit Sub
        End If
        ' A still-enabled TextBox3 means the header is unsaved, so Button7 is tried first; the
        ' import only goes ahead once that disables TextBox3.
        If TextBox3.Enabled = True Then
            Button7.PerformClick()
            If TextBox3.Enabled = True Then
                TextBox5.Focus()
                eyaz.eyazdll4.SORU("Uyarı", "Belge henüz kaydedilmemiş", "T")
                Exit Sub
            Else
                TextBox5.Focus()
            End If
        End If

        Dim Okunacak_Dosya1 As String = ""
        Dim bakID As String
        Dim FileSec As OpenFileDialog = New OpenFileDialog
        Dim kod As Integer = 0
        Dim Dosya_Satirlar() As String
        Dim Dosya_Alanlar() As String
        Dim kod_list As New List(Of String)

        Dim ii As Long = 0
        Dim sira As Long = 0

        Dim stok_kod As String = ""
        Dim stok_mik As Double = 0
        Dim mevcut_mik As Double = 0
        Dim sayilan_mik As Double = 0
        Dim fark_mik As Double = 0
        Dim fark_fiyat As Double = 0

        Dim stok_kod_id As String = ""
        Dim ambar_id As String = ""
        Dim kom As String = ""
        Dim Table As New DataTable

        Dim ks As Double = 0

        Dim mks As Double = 0
        Dim wks As Double = 0
        Dim yks As Double = 0


        bakID = CurDir()
        FileSec.Filter = "Text Dosyaları (*.txt)|*.txt|Tüm Dosyalar (*.*)|*.*"
        FileSec.FilterIndex = 1

        ' A cancelled dialog leaves the path empty, so no line is read, but the message and the
        ' reload below still run.
        If FileSec.ShowDialog() = DialogResult.OK Then
            Okunacak_Dosya1 = FileSec.FileName.ToString
        End If
        ' The current directory is put back after the dialog, which may have changed it.
        ChDir(bakID)

        'AYRAÇ kod 32=boşluk   9=sekme(tab)   44=virgül
        If RadioButton1.Checked = True Then
            kod = 32
        End If
        If RadioButton2.Checked = True Then
            kod = 9
        End If
        If RadioButton3.Checked = True Then
            kod = 44
        End If

        If Okunacak_Dosya1 <> "" Then
            Dosya_Satirlar = System.IO.File.ReadAllLines(Okunacak_Dosya1, System.Text.Encoding.Default) '' Dosya satırlarını okur

            For ii = 0 To UBound(Dosya_Satirlar) '' Satır sayısınca
                Dosya_Alanlar = Dosya_Satirlar(ii).Split(Microsoft.VisualBasic.Chr(kod)) ''satır alanlarını okur
                ' Lines with fewer than two fields are skipped; fields after the second are
                ' ignored.
                If Dosya_Alanlar.Length < 2 Then Continue For

                stok_kod = Trim(Dosya_Alanlar(0))
                ' Val reads only a leading number with "." as the decimal point, so "12.5" gives
                ' 12.5, "12,5" gives 12 and text gives 0.
                stok_mik = Val(Trim(Dosya_Alanlar(1)))

                'stokun var olduğu test edilir.
                stok_kod_id = stok_kod
                ' Codes that match no card are collected and offered as a list at the end; nothing
                ' is written for them.
                If eyaz.eyazdll4.ST_KART.BUL(stok_kod_id) = False Then
                    kod_list.Add(stok_kod_id)
                Else
                    ' After a match the card's own code replaces what was read, and it is used as
                    ' the key for the price lookup.
                    stok_kod_id = eyaz.eyazdll4.ST_KART.SKART.S01_kod
                    ' This is the ComboBox4 index, trimmed of the space Str adds, used as a
                    ' price-list key rather than a depot id.
                    ambar_id = Trim(Str(ComboBox4.SelectedIndex))

                    'stok kodunun önceden sayıma eklenmiş olup olmadığı sorgulanır.
                    kom = ""
                    kom = "SELECT a_id, a_sira, a_stok_id, a_mevcut, a_sayilan, a_miktar, a_fiyat"

                    kom = kom & " FROM " & KUL.tper & "stsaydet"

                    kom = kom & " WHERE (a_id = " & Val(TextBox3.Text) & ") AND (a_stok_id = " & Val(eyaz.eyazdll4.ST_KART.SKART.S00_id) & ")"

                    Table = eyaz.eyazdll4.SQL_TABLO(kom, "T", False, False, False)


                    ' When a line for this stock already exists, the file quantity is added to it.
                    ' A code that appears twice, or one that was already counted, accumulates:
                    ' counted 5 plus 3 gives 8, and with 10 expected the difference is -2, which
                    ' at a price of 4 is -8.
                    If NULN(Table, 0, "a_stok_id") = Val(eyaz.eyazdll4.ST_KART.SKART.S00_id) Then 'Sayım daha önce eklenmiş
                        sayilan_mik = NULD(Table, 0, "a_sayilan") + stok_mik
                        mevcut_mik = NULD(Table, 0, "a_mevcut")
                        fark_mik = sayilan_mik - mevcut_mik
                        fark_fiyat = NULD(Table, 0, "a_fiyat")
                        Dim fark_tutar = fark_mik * fark_fiyat

                        kom = ""
                        kom = "Update " & KUL.tper & "stsaydet"
                        kom = kom & " SET "
                        ' The stored expected quantity and price are kept as they are; only
                        ' counted, difference and value change.
                        kom = kom & " a_mevcut  = " & mevcut_mik & ", "
                        kom = kom & " a_sayilan = " & sayilan_mik & ", "
                        kom = kom & " a_miktar  = " & fark_mik & ", "
                        kom = kom & " a_tutar   = " & fark_tutar & " "

                        kom = kom & " WHERE (a_id = " & Val(TextBox3.Text) & ") AND (a_stok_id = " & Val(eyaz.eyazdll4.ST_KART.SKART.S00_id) & ")"

                        eyaz.eyazdll4.SQL_KOS(kom, False)


                    Else 'Sayım daha önce eklenmemiş

                        ' A new line takes its price from the lookup for the count date, using the
                        ' selected price index.
                        ks = eyaz.eyazdll4.FIYAT_BUL_X(ambar_id, stok_kod_id, "", CType(Ttextbox3, UserControl).Text, -1, 0, "TL", 0)

                        mks = Stok_Gir_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), Val(eyaz.eyazdll4.ST_KART.SKART.S00_id), eyaz.eyazdll4.ST_KART.SKART.S43_a_reftip)
                        wks = Stok_Cik_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), Val(eyaz.eyazdll4.ST_KART.SKART.S00_id), eyaz.eyazdll4.ST_KART.SKART.S43_a_reftip)
                        ' The expected quantity is receipts minus issues up to the count date for
                        ' the chosen warehouse; for a reference card these are summed over its
                        ' variants.
                        yks = mks - wks

                        kom = ""
                        kom = "SELECT MAX(a_sira) AS eb"
                        kom = kom & " FROM " & KUL.tper & "stsaydet"
                        kom = kom & " WHERE(a_id = " & Val(TextBox3.Text) & ")"

                        Table = eyaz.eyazdll4.SQL_TABLO(kom, "T", False, False, False)

                        ' The new line is numbered one after the highest a_sira in this document.
                        sira = NULN(Table, 0, "eb") + 1


                        kom = ""
                        kom = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stsaydet"
                        kom = kom & " (a_id, a_sira, a_depo_id, a_stok_id, a_tarih, a_mevcut, a_sayilan, a_miktar, a_mikdur, a_fiyat, a_tutar, a_kesin, a_cuser, a_cdate, a_ctime)"
                        kom = kom & " VALUES ("

                        kom = kom & " " & Val(TextBox3.Text) & ","
                        kom = kom & " " & sira & ","
                        kom = kom & " " & Val(HL_LISTE1.T_Kod.Tag) & ","
                        kom = kom & " " & Val(eyaz.eyazdll4.ST_KART.SKART.S00_id) & ","
                        kom = kom & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Ttextbox3.TextBox1.Text) & "',"
                        kom = kom & " " & yks & ","
                        kom = kom & " " & stok_mik & ","
                        ' The difference is counted minus expected: 7 counted against 10 expected
                        ' gives -3, and at a price of 2 the value is -6.
                        kom = kom & " " & (stok_mik - yks) & ","

                        kom = kom & " 'E',"

                        kom = kom & " " & ks & ","
                        kom = kom & " " & (stok_mik - yks) * ks & ","


                        kom = kom & " 0,"

                        ' The creating user, the date and the current short time are stored with
                        ' the line.
                        kom = kom & " " & Val(eyaz.eyazdll4.KUL.KOD) & ","
                        kom = kom & " N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH) & "',"
                        kom = kom & " N'" & Date.Now.ToShortTimeString() & "'"

                        kom = kom & " )"

                        eyaz.eyazdll4.SQL_KOS(kom, False)

                    End If
                End If
            Next

        End If


        ' Unfound codes are written one per line to ERRBAR.TXT in the program folder, replacing
        ' any earlier list, and the file is opened in Notepad.
        If kod_list.Count > 0 Then
            Dim errdosya As String = eyaz.eyazdll4.MKUTU("Bulunamayan Bardodların Listesini Görmek İstermisiniz?", "EH", "Uyarı")
            If errdosya = eyaz.eyazdll4.XL_Evet Then
                Dim sato As String = ""

                For ii = 0 To kod_list.Count - 1
                    sato = sato & kod_list(ii) & vbCrLf
                Next

                System.IO.File.WriteAllText(genel.X_EXE_Yolu() & "ERRBAR.TXT", sato)
                Shell("NOTEPAD.EXE """ & genel.X_EXE_Yolu() & "ERRBAR.TXT""", AppWinStyle.NormalFocus, False, -1)

            End If
        Else
            eyaz.eyazdll4.MKUTU("Dışarıdan Dosya Okuma İşlemi Tamamlandı.", "T", "Bilgi")
        End If


        ' The grid is reloaded whether or not anything was imported.
        Detay_Yukle(Val(TextBox3.Text))

    End Sub

    Private Sub TextBox6_MarginChanged(sender As Object, e As EventArgs) Handles TextBox6.MarginChanged

    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        '=======================================================================================
        'Stok Mevcut Miktarlarını Yeniden Hesaplar


        If Button1.Text = eyaz.eyazdll4.XL_ONAYIPTAL Then
            eyaz.eyazdll4.MKUTU("Onaylı Belgede Stok Envanter Hesaplanamaz.", "T", "Uyarı")
            Exit Sub
        End If

        Dim ks As String = ""
        Dim Table As New DataTable

        Dim mks As Double = 0
        Dim wks As Double = 0
        Dim yks As Double = 0
        Dim aks As Double = 0
        Dim zks As Double = 0
        Dim xks As Double = 0
        Dim i As Long = 0

        eyaz.eyazdll4.FARE(Me, 1)

        ' For each grid row the expected quantity is recomputed for the current count date and
        ' warehouse, while the counted quantity and price are kept. Example: counted 12, expected
        ' 9 gives +3, and at 5.00 the value is 15.00. Rows are located by document id and a_sira.
        For i = 0 To DGV2.RowCount - 1
            mks = 0
            wks = 0
            yks = 0
            zks = 0
            xks = 0
            mks = Stok_Gir_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), DGV2.X_NULN(i, "a_stok_id"), DGV2.X_NULA(i, "a_reftip"))
            wks = Stok_Cik_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), DGV2.X_NULN(i, "a_stok_id"), DGV2.X_NULA(i, "a_reftip"))
            yks = mks - wks
            aks = DGV2.X_NULD(i, "a_sayilan")
            zks = aks - yks
            xks = zks * DGV2.X_NULD(i, "a_fiyat")

            ks = ""
            ks = "UPDATE " & eyaz.eyazdll4.KUL.tper & "stsaydet"
            ks = ks & " SET "
            ks = ks & " a_mevcut  = " & yks & ", "
            ks = ks & " a_miktar  = " & zks & ", "
            ks = ks & " a_tutar   = " & xks & " "

            ks = ks & " WHERE (a_id = " & Val(TextBox3.Text) & ") AND (a_sira = " & DGV2.X_NULN(i, "a_sira") & ")"

            eyaz.eyazdll4.SQL_KOS(ks, False)
        Next
        ' The grid is reloaded only after every row has been updated.
        Detay_Yukle(Val(TextBox3.Text))

        eyaz.eyazdll4.FARE(Me, 0)

        eyaz.eyazdll4.MKUTU("Stok Mevcut Miktar Bilgisi Yeniden Hesaplandı.", "T", "Bilgi")

    End Sub

    ''' <summary>
    ''' This sums the a_mik of receipt rows (a_gc 'G') in the transfer-movement table dated on or
    ''' before gtar for one warehouse. When gstip is "A", it sums the variants (a_reftip 'T') whose
    ''' a_refstokid is gstok rather than the card itself.
    ''' </summary>
    Public Function Stok_Gir_Mik(ByVal gtar As String, ByVal gdepo As Long, ByVal gstok As Long, ByVal gstip As String) As Double
        'GiRİŞ MİKTARLARINI GETİRİR

        Stok_Gir_Mik = 0
        Dim ks As String = ""
        Dim Table As New DataTable
        ks = ""
        ks = "SELECT SUM(a_mik) AS mik"

        ks = ks & " FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet"

        ks = ks & " WHERE "
        ' The date text goes through TTAR.TR2UK before it is compared with a_tarih, so gtar must
        ' be in the form that function accepts.
        ks = ks & " (a_tarih <= N'" & eyaz.eyazdll4.TTAR.TR2UK(gtar) & "') "
        ks = ks & " AND (a_ambar_id = " & gdepo & ") "
        ks = ks & " AND (a_gc = N'G')"
        If gstip = "A" Then
            ks = ks & " AND (a_stok_id IN ((SELECT a_id FROM " & eyaz.eyazdll4.KUL.tfrm & "stok WHERE (a_reftip = N'T') AND (a_refstokid = " & gstok & ")) )) "
        Else
            ks = ks & " AND (a_stok_id = " & gstok & ")"
        End If

        Table = eyaz.eyazdll4.SQL_TABLO(ks, "T", False, False, False)

        Stok_Gir_Mik = eyaz.eyazdll4.NULD(Table, 0, "mik")


    End Function

    ''' <summary>
    ''' This mirrors Stok_Gir_Mik for issue rows (a_gc 'C'), so the two results can be subtracted
    ''' for the same date, warehouse and card.
    ''' </summary>
    Public Function Stok_Cik_Mik(ByVal ctar As String, ByVal cdepo As Long, ByVal cstok As Long, ByVal cstip As String) As Double
        'ÇIKIŞ MİKTARLARINI GETİRİR

        Stok_Cik_Mik = 0
        Dim ks As String = ""
        Dim Table As New DataTable
        ks = ""
        ks = "SELECT SUM(a_mik) AS mik"

        ks = ks & " FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet"

        ks = ks & " WHERE "
        ks = ks & " (a_tarih <= N'" & eyaz.eyazdll4.TTAR.TR2UK(ctar) & "') "
        ks = ks & " AND (a_ambar_id = " & cdepo & ") "
        ks = ks & " AND (a_gc = N'C')"
        If cstip = "A" Then
            ks = ks & " AND (a_stok_id IN ((SELECT a_id FROM " & eyaz.eyazdll4.KUL.tfrm & "stok WHERE (a_reftip = N'T') AND (a_refstokid = " & cstok & ")) )) "
        Else
            ks = ks & " AND (a_stok_id = " & cstok & ")"
        End If

        Table = eyaz.eyazdll4.SQL_TABLO(ks, "T", False, False, False)

        Stok_Cik_Mik = eyaz.eyazdll4.NULD(Table, 0, "mik")


    End Function

    ''' <summary>
    ''' This loads every line of document Id joined with its stock card, in ascending a_sira, with
    ''' no status filter, and binds it to DGV2; a non-existent Id gives an empty grid.
    ''' </summary>
    Public Sub Detay_Yukle(ByVal Id As Long)

        Dim ks As String = ""
        Dim Table As New DataTable

        ks = ""
        ks = "SELECT " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_id, " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_sira, " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_stok_id, " & eyaz.eyazdll4.KUL.tfrm & "stok.a_kod, " & eyaz.eyazdll4.KUL.tfrm & "stok.a_adi, "
        ks = ks & " " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_mevcut, " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_sayilan, " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_miktar, " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_fiyat, "
        ks = ks & " " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_tutar, " & eyaz.eyazdll4.KUL.tfrm & "stok.a_reftip,"

        ks = ks & " " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_serilot, " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_serilot, " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_serilotmik, " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_seriparti, " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_seriack"

        ks = ks & " FROM " & eyaz.eyazdll4.KUL.tper & "stsaydet INNER JOIN"
        ks = ks & " " & eyaz.eyazdll4.KUL.tfrm & "stok ON " & eyaz.eyazdll4.KUL.tper & "stsaydet.a_stok_id = " & eyaz.eyazdll4.KUL.tfrm & "stok.a_id"

        ks = ks & " WHERE(" & eyaz.eyazdll4.KUL.tper & "stsaydet.a_id = " & Id & ")"
        ks = ks & " ORDER BY a_sira"

        Table = eyaz.eyazdll4.SQL_TABLO(ks, "TABLO", False, False, False)

        DGV2.DataSource = Table


    End Sub
End Class
