' Keeps an invoice form in step with the database. It loads a saved invoice into the form, resets
' the form for a new one, and posts or reverses the stock movements of a confirmed invoice. All
' three methods share two values: the document type in FTUR.Tag and the record id in K_ID.Text.
' belge_oku fills both from the master row in stkcmas, and yeni_belge clears K_ID. As a result,
' stok_yansit always works on whichever invoice the form currently holds. Table names are built by
' putting the user's table prefix in front of the fixed table name.
Imports MySql.Data.MySqlClient
Imports ELisansController.XKontrol
Imports DevExpress.XtraEditors

Partial Public Class FATURA_SAT
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Copies an invoice into the stock history tables and applies its line quantities to stock
	''' totals, or undoes both. Pass kesin 1 to post and 0 to reverse. Any other value only works
	''' out the direction and then does nothing.
	''' </summary>
	Sub stok_yansit(kesin As Long)
		'Yöntem-Kesin(1)/Bekleyen(0)
		'Kesinleşen Satırların Stok Yansıtmasını Yapalım.
		Dim KS_aID As Double
		Dim KS_aAMBAR_ID As Double
		Dim KS_aMIK As Double
		Dim dsCD1 As New DataTable
		Dim I As Long = 0
		Dim p1 As String = ""
		Dim aSQL As String = ""
		p1 = ""
		' Maps the document type to a direction: types 10, 11, 14, 16, 70 and 75 give "C", and
		' types 12 and 13 give "G". The same letter is written to a_gc and picks the stock
		' operation code further down.
		If Val(FTUR.Tag) = 10 Then p1 = "C"
		If Val(FTUR.Tag) = 11 Then p1 = "C"
		If Val(FTUR.Tag) = 14 Then p1 = "C"
		If Val(FTUR.Tag) = 16 Then p1 = "C"
		If Val(FTUR.Tag) = 70 Then p1 = "C"
		If Val(FTUR.Tag) = 75 Then p1 = "C"
		If Val(FTUR.Tag) = 12 Then p1 = "G"
		If Val(FTUR.Tag) = 13 Then p1 = "G"
		' Any other document type has no stock effect, so both posting and reversal are skipped.
		If p1 = "" Then Exit Sub

		' The master row is copied before the detail rows. Each later step runs only if the step
		' before it reported success, so a failed master insert leaves stock quantities untouched.
		If kesin = 1 Then
			aSQL = ""
			aSQL = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stkhmas"
			aSQL = aSQL & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
			aSQL = aSQL & " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_personel, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_vadetarihi, a_kdvyuv, a_oivt, a_adresid"
			aSQL = aSQL & " , a_kalisktop, a_did, a_dkur, a_dtut, a_sube_id, a_fl_id, a_efat, a_yurtdisi )"
			' The history row gets its a_gc value from the constant p1. All other columns are
			' copied as they are now in the current master row, so the history holds the invoice
			' as it was at confirmation.
			aSQL = aSQL & " SELECT N'" & p1 & "' AS gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
			aSQL = aSQL & " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_personel, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_vadetarihi, a_kdvyuv, a_oivt, a_adresid "
			aSQL = aSQL & " , a_kalisktop, a_did, a_dkur, a_dtut, a_sube_id, a_fl_id, a_efat, a_yurtdisi "
			aSQL = aSQL & " FROM " & eyaz.eyazdll4.KUL.tper & "stkcmas"
			aSQL = aSQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
			If eyaz.eyazdll4.SQL_KOS(aSQL) = True Then
				aSQL = ""
				aSQL = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stkhdet"
				aSQL = aSQL & " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
				aSQL = aSQL & " a_kesin, a_did, a_dtut, a_dkur, a_durum, a_atar, a_perid, a_otv, a_otvtut, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, a_fatid ,"
				aSQL = aSQL & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_indirim, a_gsisko, a_gsiskt, a_sube_id , a_asorti_id, a_asorti_mik, a_refsira, a_masraf,a_barkod,a_sirano,a_reftur)"
				aSQL = aSQL & " SELECT N'" & p1 & "' AS gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
				aSQL = aSQL & " a_kesin, a_did, a_dtut, a_dkur, a_durum, a_atar, a_perid, a_otv, a_otvtut, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, a_fatid, "
				aSQL = aSQL & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_indirim, a_gsisko, a_gsiskt, a_sube_id , a_asorti_id, a_asorti_mik ,a_refsira,a_masraf,a_barkod,a_sirano,a_reftur"
				aSQL = aSQL & " FROM " & eyaz.eyazdll4.KUL.tper & "stkcdet"
				aSQL = aSQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
				If eyaz.eyazdll4.SQL_KOS(aSQL) = True Then
					aSQL = ""
					aSQL = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
					aSQL = aSQL & " FROM " & eyaz.eyazdll4.KUL.tper & "stkcdet"
					aSQL = aSQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
					' The line quantities are read again from the live detail table rather than
					' from the history copy just written. An invoice with no lines skips the loop.
					dsCD1 = eyaz.eyazdll4.SQL_TABLO(aSQL, "T", False, False, False)
					I = 0
					Do While I <= dsCD1.Rows.Count - 1
						KS_aID = eyaz.eyazdll4.NULD(dsCD1, I, "a_stok_id")
						KS_aAMBAR_ID = eyaz.eyazdll4.NULD(dsCD1, I, "a_ambar_id")
						KS_aMIK = eyaz.eyazdll4.NULD(dsCD1, I, "a_mik")
						' Example: with type 12, a line with stock id 5, warehouse id 2 and
						' quantity 3 leads to stok_miktar(5, 3, "G+") and depo_stok_miktar(2, 5,
						' 3, "G+").
						If p1 = "G" Then
							eyaz.eyazdll4.BG.stok_miktar(KS_aID, KS_aMIK, "G+")
							eyaz.eyazdll4.BG.depo_stok_miktar(KS_aAMBAR_ID, KS_aID, KS_aMIK, "G+")
						End If
						If p1 = "C" Then
							eyaz.eyazdll4.BG.stok_miktar(KS_aID, KS_aMIK, "C+")
							eyaz.eyazdll4.BG.depo_stok_miktar(KS_aAMBAR_ID, KS_aID, KS_aMIK, "C+")
						End If
						I = I + 1
					Loop
				End If
			End If
		End If
		' Reversal removes only history rows that match the same direction, type and id. The
		' results of the two deletes are not checked, so the quantity loop below runs even if they
		' fail.
		If kesin = 0 Then
			aSQL = ""
			aSQL = "DELETE FROM " & eyaz.eyazdll4.KUL.tper & "stkhmas"
			aSQL = aSQL & " WHERE (a_gc = N'" & p1 & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
			eyaz.eyazdll4.SQL_KOS(aSQL)
			aSQL = ""
			aSQL = "DELETE FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet"
			aSQL = aSQL & " WHERE (a_gc = N'" & p1 & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
			eyaz.eyazdll4.SQL_KOS(aSQL)
			aSQL = ""
			aSQL = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
			aSQL = aSQL & " FROM " & eyaz.eyazdll4.KUL.tper & "stkcdet"
			aSQL = aSQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
			dsCD1 = eyaz.eyazdll4.SQL_TABLO(aSQL, "T", False, False, False)
			I = 0
			' Applies the same detail lines with the "-" form of the code, which mirrors the "+"
			' calls made when posting. This relies on the detail lines being unchanged since they
			' were posted.
			Do While I <= dsCD1.Rows.Count - 1
				KS_aID = eyaz.eyazdll4.NULD(dsCD1, I, "a_stok_id")
				KS_aAMBAR_ID = eyaz.eyazdll4.NULD(dsCD1, I, "a_ambar_id")
				KS_aMIK = eyaz.eyazdll4.NULD(dsCD1, I, "a_mik")
				If p1 = "G" Then
					eyaz.eyazdll4.BG.stok_miktar(KS_aID, KS_aMIK, "G-")
					eyaz.eyazdll4.BG.depo_stok_miktar(KS_aAMBAR_ID, KS_aID, KS_aMIK, "G-")
				End If
				If p1 = "C" Then
					eyaz.eyazdll4.BG.stok_miktar(KS_aID, KS_aMIK, "C-")
					eyaz.eyazdll4.BG.depo_stok_miktar(KS_aAMBAR_ID, KS_aID, KS_aMIK, "C-")
				End If
				I = I + 1
			Loop
		End If
	End Sub
	''' <summary>
	''' Resets every field of the form for a new invoice. Passing "Button11" asks the user to
	''' confirm before clearing; other callers, such as belge_oku with "Belge_Oku", clear without
	''' asking.
	''' </summary>
	Sub yeni_belge(Yer As String)
		' The question is asked only when the form is already in new-record state. Answering no
		' leaves the form as it is.
		If Yer = "Button11" Then If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then If eyaz.eyazdll4.MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = eyaz.eyazdll4.XL_Hayir Then Exit Sub
		KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT
		KKON.ForeColor = System.Drawing.Color.Green
		SimpleButton2.ForeColor = Color.Black
		SimpleButton2.Appearance.Font = New Font("Microsoft Sans Serif", 8.25F)
		' This call uses FTUR.Tag and K_ID.Text before K_ID is cleared further down, so it still
		' gets the id of the invoice being left.
		If TabControl1.SelectedIndex = 1 Then eyaz.eyazdll4.Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
		TextBox3.Text = ""
		TextBox6.Text = DateTime.Now.ToShortDateString
		TextBox24.Text = DateTime.Now.ToShortDateString
		TextBox5.Text = DateTime.Now.ToShortDateString
		TextBox7.Text = ""
		TextBox7.Tag = ""
		TextBox8.Text = ""
		Lbl_Limit.Text = "0"
		' The warehouse defaults to the user's own depot. Its code and name are looked up by that
		' id.
		TextBox12.Tag = eyaz.eyazdll4.KUL.ID_DEPO
		TextBox12.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "ambar", "a_id", "a_kod", eyaz.eyazdll4.KUL.ID_DEPO)
		Label21.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "ambar", "a_id", "a_adi", eyaz.eyazdll4.KUL.ID_DEPO)
		TbSaat3.Deger_Ata(CStr(Now))
		TextBox9.Text = ""
		TextBox19.Text = ""
		TextBox19.Tag = ""
		Label27.Text = ""
		TextBox15.Text = ""
		TextBox16.Text = ""
		TextBox17.Text = ""
		TextBox18.Text = ""
		TextBox21.Text = ""
		Label74.Text = ""
		Label76.Text = ""
		K_ID.Text = ""
		K_ID.Tag = ""
		ComboBox2.Enabled = True
		TextBox7.ReadOnly = False
		TextBox12.Enabled = True
		TextBox19.Enabled = True
		TextBox8.Enabled = True
		TextBox20.Enabled = True
		Button7.Enabled = True
		Button10.Enabled = True
		Button12.Enabled = True
		Button14.Enabled = True
		TextBox5.Enabled = True
		Label17.Text = ""
		Label12.Text = ""
		Label5.Text = ""
		Label34.Text = ""
		TextBox20.Text = ""
		Label92.Text = ""
		Label94.Text = ""
		Label51.Text = ""
		KDVT_YUV.Text = ""
		KDVT_OR.Text = ""
		KDVT_TUT.Text = ""
		Label97.Text = ""
		Label13.BackColor = System.Drawing.Color.DimGray
		BFis_Kaydet.Text = eyaz.eyazdll4.XL_ONAYLA
		Button7.Enabled = True
		TextBox20.Enabled = True
		' Clears the line grid and restarts the line counter at 1, so the line count shown below
		' becomes 0.
		tablo.Rows.Clear()
		eb_sira = 1
		Label57.Text = ""
		Label58.Text = ""
		Label59.Text = ""
		Label60.Text = ""
		TextBox7.ReadOnly = False
		TextBox7.Focus()
		L_SATSAY.Text = Str(tablo.Rows.Count)
		L_FLISTE.Text = ""
		L_FLISTE.Tag = ""
		' The currency is reset to the code whose id is 0, and the exchange rate box to 1. This
		' matches the rate 1 that belge_oku uses when a stored rate is 0.
		ComboBox23.Text = eyaz.eyazdll4.VT_BILGI("tbl_doviz", "a_id", "a_kod", 0)
		Tsayi1.TextBox1.Text = "1"
		XGrid1.GridView1.OptionsBehavior.Editable = True
		' Calling stok_fisi with -1 for both type and id is the reset call, as opposed to the real
		' type and id that belge_oku passes.
		stok_fisi(-1, -1)
		CB_IS_SUBE.Enabled = True
		CB_IS_SUBE.SelectedValue = eyaz.eyazdll4.KUL.ID_SUBE
		Dim Adsoyad As String = ""
		Try
			' The personnel entry is the name padded by Yasla to 200 characters on the left side,
			' followed by the personnel id. Any error while setting it is ignored.
			Adsoyad = eyaz.eyazdll4.Yasla(eyaz.eyazdll4.KUL.PERSONEL_ADI, 200, "SOL") & eyaz.eyazdll4.KUL.PERSONEL_ID
			ComboBox14.Text = Adsoyad
		Catch ex As Exception
		End Try
		Cari_Adres(0)
		Try
			' The shipping address goes back to value 0. An exception from setting SelectedValue
			' is swallowed.
			ADRES_SEVK.Tag = 0
			ADRES_SEVK.SelectedValue = Val(ADRES_SEVK.Tag)
		Catch ex As Exception
		End Try
		Lbl_Limit.Text = "0"
		TextBox7.Focus()
		KULLANICI_DE_YETKI()
		CB_ihracat.Enabled = True
		CB_ihracat.Checked = False
		' The export checkbox is enabled only for document type 10 and always starts unchecked.
		If Val(FTUR.Tag) = 10 Then
			CB_ihracat.Enabled = True
		Else
			CB_ihracat.Enabled = False
		End If
		' The export settings are applied again after the Button10 click. This way, whatever that
		' click does, the final state is unchecked and enabled only for type 10.
		Button10.PerformClick()
		CB_ihracat.Enabled = True
		CB_ihracat.Checked = False
		If Val(FTUR.Tag) = 10 Then
			CB_ihracat.Enabled = True
		Else
			CB_ihracat.Enabled = False
		End If
		TextBox8.Focus()
	End Sub
	''' <summary>
	''' Loads the invoice whose code is in TextBox7. If no such invoice exists, the form becomes a
	''' new invoice that keeps the typed code. kontrol 1 also checks and takes the document lock; 0
	''' skips that step.
	''' </summary>
	Sub belge_oku(kontrol As Long)
		' kontrol 0 ise gelenin kontrolunu yapma
		Dim aSQL As String = ""
		Dim ds1 As New DataTable
		Dim ff As String = ""
		Dim aKesin As Long = 0
		Dim ds As New DataTable
		Dim aID As Long = 0
		' The lock is tried only when a matching id comes back. An unknown code (aID 0) goes on to
		' the new-document path without locking.
		If kontrol = 1 Then
			aSQL = ""
			aSQL = "SELECT a_tur, a_id, a_kod "
			aSQL = aSQL & " FROM " & eyaz.eyazdll4.KUL.tper & "stkcmas"
			' Single quotes in the typed code are doubled before being placed in the SQL text, so
			' a code such as AB'12 is sent as AB''12.
			aSQL = aSQL & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_kod = N'" & Replace(TextBox7.Text, "'", "''") & "'"
			ds = eyaz.eyazdll4.SQL_TABLO(aSQL, "T", False, False, False)
			aID = eyaz.eyazdll4.NULN(ds, 0, "a_id")
			If aID <> 0 Then
				'Eğer belge kilitli ise -- yani başkası tarafından kullanılıyor ise o zaman kitli.
				If eyaz.eyazdll4.Belge_Kilitli_mi("FATURA", Val(FTUR.Tag), aID, 0) = True Then
					Call eyaz.eyazdll4.SORU("Dikkat", "Belge başkaları tarafından kullanılıyor.", "T")
					Try
						TextBox7.Focus()
					Catch ex As Exception
					End Try
					Exit Sub
				Else
					'Yoksa kilitle,
					If eyaz.eyazdll4.Belge_Kilitle("FATURA", Val(FTUR.Tag), aID, 0) = False Then Exit Sub
				End If
			End If
		End If
		aSQL = ""
		aSQL = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin,  "
		aSQL = aSQL & " a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, a_fattur, a_katur, a_kayer, a_taksay, a_komtut, a_giskonto, a_kdvtevora, a_kdvtevtut, a_otvtop, a_kdvyuv "
		aSQL = aSQL & " , a_kalisktop , a_did, a_dtut, a_dkur"
		aSQL = aSQL & " FROM " & eyaz.eyazdll4.KUL.tper & "stkcmas"
		aSQL = aSQL & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_kod = N'" & Replace(TextBox7.Text, "'", "''") & "'"
		ds1 = eyaz.eyazdll4.SQL_TABLO(aSQL, "T", False, False, False)
		' Only the first row is used. The search matches on both type and code.
		If ds1.Rows.Count <> 0 Then
			TextBox3.Text = Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_irsaliye"))
			' Stored dates are converted with KTAR and then checked with tarih_mi. The document
			' date on TextBox5 is converted but not checked.
			TextBox6.Text = eyaz.eyazdll4.TTAR.KTAR(Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_irsaliyetar")))
			TextBox6.Text = eyaz.eyazdll4.tarih_mi(TextBox6)
			TextBox24.Text = eyaz.eyazdll4.TTAR.KTAR(Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_vadetarihi")))
			TextBox24.Text = eyaz.eyazdll4.tarih_mi(TextBox24)
			TextBox5.Text = eyaz.eyazdll4.TTAR.KTAR(Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_tarih")))
			TextBox7.Text = Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_kod"))
			TextBox8.Text = Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_bno"))
			TextBox9.Text = Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_ack"))
			TextBox19.Tag = Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_cari_id"))
			' Only ids are stored for the account and the warehouse. Their codes and names are
			' looked up again each time the invoice is loaded.
			TextBox19.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "cari", "a_id", "a_kod", Val(TextBox19.Tag))
			Label27.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "cari", "a_id", "a_adi", Val(TextBox19.Tag))
			TextBox12.Tag = Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_ambar_id"))
			TextBox12.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
			Label21.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox12.Tag))
			' The format shows at least two and at most eight decimals, with thousands separators.
			' For example, 1234.5 is shown as "1,234.50".
			Label94.Text = Format(eyaz.eyazdll4.NULD(ds1, 0, "a_kalisktop"), "##,##0.#0######")
			ComboBox23.Text = eyaz.eyazdll4.VT_BILGI("tbl_doviz", "a_id", "a_kod", eyaz.eyazdll4.NULN(ds1, 0, "a_did"))
			' A stored exchange rate of 0 is shown as 1.
			If eyaz.eyazdll4.NULD(ds1, 0, "a_dkur") = 0 Then
				Tsayi1.TextBox1.Text = 1
			Else
				Tsayi1.TextBox1.Text = eyaz.eyazdll4.NULD(ds1, 0, "a_dkur")
			End If
			Label92.Text = Format(eyaz.eyazdll4.NULD(ds1, 0, "a_dtut"), "##,##0.#0######")
			TextBox15.Text = Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_fcari"))
			TextBox16.Text = Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_fadres1"))
			TextBox17.Text = Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_fadres2"))
			TextBox18.Text = Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_fvno"))
			TextBox21.Text = Trim(eyaz.eyazdll4.NULA(ds1, 0, "a_fvda"))
			Label51.Text = Format(eyaz.eyazdll4.NULD(ds1, 0, "a_otvtop"), "##,##0.#0######")
			KDVT_YUV.Text = eyaz.eyazdll4.NULD(ds1, 0, "a_kdvyuv")
			KDVT_OR.Text = eyaz.eyazdll4.NULD(ds1, 0, "a_kdvtevora")
			KDVT_TUT.Text = Format(eyaz.eyazdll4.NULD(ds1, 0, "a_kdvtevtut"), "##,##0.#0######")
			Label97.Text = Format(eyaz.eyazdll4.NULD(ds1, 0, "a_kdvtevtut"), "##,##0.#0######")
			ComboBox8.Text = eyaz.eyazdll4.NULA(ds1, 0, "a_fattur")
			' ComboBox6 follows ComboBox8 by position, so the two lists must hold their items in
			' the same order.
			ComboBox6.SelectedIndex = ComboBox8.SelectedIndex
			K_ID.Text = eyaz.eyazdll4.NULN(ds1, 0, "a_id")
			' K_ID.Tag keeps its own copy of the loaded id alongside the Text that stok_yansit
			' reads.
			K_ID.Tag = K_ID.Text
			aKesin = eyaz.eyazdll4.NULN(ds1, 0, "a_kesin")
			KKON.Text = eyaz.eyazdll4.X_ESKI_KAYIT
			KKON.ForeColor = System.Drawing.Color.Red
			' The lines are loaded with the real type and id. This must come after K_ID is set.
			stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
			' A confirmed invoice (a_kesin not 0) turns the confirm button into a
			' cancel-confirmation button and locks the header and line-entry controls. An
			' unconfirmed one keeps them editable.
			If aKesin <> 0 Then
				BFis_Kaydet.Text = eyaz.eyazdll4.XL_ONAYIPTAL
				Button7.Enabled = False
				TextBox20.Enabled = False
				Button7.Enabled = False
				TextBox19.Enabled = False
				TextBox8.Enabled = False
				Button14.Enabled = False
				TextBox12.Enabled = False
				Button12.Enabled = False
				TextBox7.ReadOnly = True
				Button10.Enabled = False
			Else
				BFis_Kaydet.Text = eyaz.eyazdll4.XL_ONAYLA
				Button7.Enabled = True
				TextBox20.Enabled = True
				TextBox7.ReadOnly = True
				TextBox12.Enabled = True
				TextBox19.Enabled = True
				TextBox8.Enabled = True
				TextBox20.Enabled = True
				Button7.Enabled = True
				Button10.Enabled = True
				Button12.Enabled = True
				Button14.Enabled = True
			End If
			' The code box becomes read-only in both cases, so a loaded invoice cannot be renamed
			' from here.
			TextBox7.ReadOnly = True
		Else
			' The typed code is saved first because yeni_belge clears TextBox7. It is then written
			' back so the new invoice starts with that code.
			ff = TextBox7.Text
			yeni_belge("Belge_Oku")
			TextBox7.Text = ff
		End If
		' Totals are recalculated on both paths, whether the invoice was loaded or a new one was
		' started.
		T_TOPLAM_HESAPLA()
		TextBox7.Focus()
	End Sub
End Class
