' Maintains a per-user list of account address labels and prints it. Bul loads the user's rows
' from Adres_Etiket, joined to the account table, into TGrid1. The key and cell-change handlers
' let the user add accounts by code or through the CARI_Y picker, and fill each row from the
' account lookup. Every save deletes all Adres_Etiket rows for Val(KUL.KOD) and re-inserts one row
' per grid row. The print paths then expand each row into a_mik numbered Adres_Etikets rows before
' joining them back to the account and label data.
Imports eyaz
Imports System.Windows.Forms
Imports System.Windows.Forms.DataGridView
Imports System.Data
Imports System.Data.OleDb
''' <summary>
''' Every table name is KUL.tfrm followed by a fixed suffix, and every select, insert and delete
''' uses a_uid = Val(KUL.KOD). Several users' label lists therefore share the same tables, and one
''' user's save only replaces that user's rows.
''' </summary>
Public Class AdresBaski
	''' <summary>
	''' Holds the cell about to become current. The handlers overwrite it just before each
	''' CurrentCell assignment, so after any handler it holds the last cell moved to and carries no
	''' lasting selection.
	''' </summary>
	Public H_Hucre As DataGridViewCell
	''' <summary>
	''' Defines the twelve grid columns, indices 0 to 11, in the same order as the SELECT list in
	''' Bul. The names passed here (bos, a_kod, a_adi, a_mik, the address fields, a_id, S) are how
	''' every other method addresses cells. Renaming a column means changing the SQL aliases, the
	''' save INSERTs and the handlers together.
	''' </summary>
	Sub Grid1_Yukle()
		TGrid1.eyaz_Yukle(Me, False, False, False, True, True, "TGrid1")
		TGrid1.eyaz_Kolon_Ekle2("T0", 0, " ", "bos", 5, 5, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
		TGrid1.eyaz_Kolon_Ekle2("F3", 1, "Cari Kodu", "a_kod", 100, 20, "", "", 0, False, True, True, Color.WhiteSmoke, Color.Blue)
		TGrid1.eyaz_Kolon_Ekle2("T0", 2, "Cari Adı", "a_adi", 250, 200, "", "", 0, True, True, True, Color.WhiteSmoke, Color.Blue)
		TGrid1.eyaz_Kolon_Ekle2("R", 3, "Miktar", "a_mik", 80, 10, "0", "", 4, False, True, True, Color.WhiteSmoke, Color.Blue)
		TGrid1.eyaz_Kolon_Ekle2("T0", 4, "Adres 1.Satır", "a_fadres1", 80, 10, "", "", 0, False, True, True, Color.WhiteSmoke, Color.Blue)
		TGrid1.eyaz_Kolon_Ekle2("T0", 5, "Adres 2.Satır", "a_fadres2", 80, 10, "", "", 0, False, True, True, Color.WhiteSmoke, Color.Blue)
		TGrid1.eyaz_Kolon_Ekle2("T0", 6, "Adres 3.Satır", "a_fadres3", 80, 10, "", "", 0, False, True, True, Color.WhiteSmoke, Color.Blue)
		TGrid1.eyaz_Kolon_Ekle2("T0", 7, "Adres Şehir", "a_fsehir", 80, 10, "", "", 0, False, True, True, Color.WhiteSmoke, Color.Blue)
		TGrid1.eyaz_Kolon_Ekle2("T0", 8, "Telefon", "a_telefon", 80, 10, "", "", 0, False, True, True, Color.WhiteSmoke, Color.Blue)
		TGrid1.eyaz_Kolon_Ekle2("T0", 9, "Fax", "a_fax", 80, 10, "", "", 0, False, True, True, Color.WhiteSmoke, Color.Blue)
		' a_id carries the account key. The saves write it to Adres_Etiket, the print joins match
		' on it, and the lookup handler compares it to decide whether a row must be refilled.
		TGrid1.eyaz_Kolon_Ekle2("T0", 10, "Cari_Id", "a_id", 20, 5, "0", "", 4, False, False, False, Color.WhiteSmoke, Color.Blue)
		' S is the final column. The Return handling in EYAZ_GridTus moves to another row only
		' when the current column is S or the one just before it.
		TGrid1.eyaz_Kolon_Ekle2("T0", 11, "S", "S", 40, 40, "", "", 0, False, True, False, Color.Red, Color.White)
		' Starts with one empty row, so there is a cell to type the first account code into before
		' any data is loaded.
		TGrid1.DGV.RowCount = 1
		eyaz.eyazdll4.KOLON_OKU("TGrid1", TGrid1.DGV, Me)
	End Sub
	''' <summary>
	''' Reloads the grid from the database. Address, city, telephone and fax come from the label
	''' table ADR, not from the account, so addresses edited in the grid show as last saved; only
	''' code and name come from the account row. The constants '' AS bos and '' AS S give the two
	''' helper columns a source field, so the result lines up with the grid columns by name.
	''' </summary>
	Sub Bul()
		Dim SQL1, MAX_ID As String
		Dim t_art As New DataTable

		SQL1 = ""
		SQL1 = "SELECT '' AS bos, Cari.a_kod, Cari.a_adi, ADR.a_mik, ADR.a_fadres1, ADR.a_fadres2, ADR.a_fadres3, ADR.a_fsehir, ADR.a_telefon, " _
				& " ADR.a_fax , Cari.a_id, '' AS S"
		SQL1 &= " FROM "
		SQL1 &= " " & KUL.tfrm & "Adres_Etiket AS ADR INNER JOIN"
		SQL1 &= " " & KUL.tfrm & "cari AS Cari ON ADR.a_id = Cari.a_id"
		' Val turns the user key into a number: "12" gives 12, "12ab" gives 12 and a non-numeric
		' key gives 0. The filter therefore receives a numeric literal rather than the raw key
		' text.
		SQL1 &= " WHERE(ADR.a_uid = " & Val(KUL.KOD) & ")"

		t_art = eyazdll4.SQL_TABLO(SQL1, "t", False, False, False)
		eyazdll4.FARE(Me, 1)
		TGrid1.Yukle(t_art)
		eyazdll4.FARE(Me, 0)
		' An empty result leaves no rows, so one blank row is put back for entry. As a result
		' Label3 shows 1 both when one label is saved and when none is.
		If TGrid1.DGV.RowCount = 0 Then
			TGrid1.DGV.RowCount = 1
		End If
		Label3.Text = TGrid1.DGV.RowCount
	End Sub
	''' <summary>
	''' Grid1_Yukle must run before Bul, because Bul's rows go into the columns that Grid1_Yukle
	''' creates.
	''' </summary>
	Private Sub AdresBaski_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Grid1_Yukle()
		Bul()

		' Six report file names are offered. Selecting index 0 means ComboBox1.Text already names
		' a file when Button23 passes it to the viewer, even if the user never opens the list.
		ComboBox1.Items.Clear()
		ComboBox1.Items.Add("r_cari_adres.frx")
		ComboBox1.Items.Add("r_cari_adres1.frx")
		ComboBox1.Items.Add("r_cari_adres2.frx")
		ComboBox1.Items.Add("r_cari_adres3.frx")
		ComboBox1.Items.Add("r_cari_adres4.frx")
		ComboBox1.Items.Add("r_cari_adres5.frx")

		ComboBox1.SelectedIndex = 0
	End Sub
	''' <summary>
	''' Acts only when TGrid1 is the active control. The picker opens modally. When it returns a
	''' code, each row selected in its DGV1 is looked up by a_kod and, if found, copied into the
	''' last grid row, after which a new blank row is appended. Picking three accounts therefore
	''' appends three filled rows. Control then jumps to sonx.
	''' </summary>
	Sub EYAZ_Click(ByVal Ad As String, ByVal sender As Object, ByVal e As System.EventArgs)
		Dim KOLON, SIRA As Integer
		Dim CH, SQL, DEPO, FISNO, CIK, ADR As String
		Dim FIS_NOX, MIKX As Long
		Dim BIRIM_FIYATX, TOPLAM_FIYATX As Double
		Dim STOKX, BIRIMX, OLD_STOKX As String
		Dim t_BIR, t_DEPO, t_FIS As New DataTable
		Dim KODUM, ACIKLAMA As String
		Dim FIYATX As Double
		Dim ESKI_ID As Integer

		KODUM = ""


		If Me.ActiveControl.Name = "TGrid1" Then
			KOLON = TGrid1.DGV.CurrentCell.ColumnIndex
			SIRA = TGrid1.DGV.CurrentCell.RowIndex

			' The grid is disabled while the picker is open and re-enabled after each row the loop
			' fills.
			TGrid1.Enabled = False

			Dim frmCAR As New CARI_Y
			frmCAR.ShowDialog()
			If frmCAR.KOD <> "" Then
				KODUM = frmCAR.KOD
				For sx_SATIR As Integer = 0 To frmCAR.DGV1.Rows.Count - 1
					If frmCAR.DGV1.Rows(sx_SATIR).Selected = True Then
						CA_KART.BUL_KOD(eyazdll4.NULA(frmCAR.DGV1, sx_SATIR, "a_kod"))
						If CA_KART.BULDUK_MU = True Then
							TGrid1.Enabled = False
							' Rows.Count - 1 is the trailing blank row, so each found account
							' fills that row. a_mik starts at 1, which means one printed label
							' until the user changes it.
							TGrid1.DGV("a_id", TGrid1.DGV.Rows.Count - 1).Value = CA_KART.CARI.C00_id
							TGrid1.DGV("a_kod", TGrid1.DGV.Rows.Count - 1).Value = CA_KART.CARI.C01_kod
							TGrid1.DGV("a_adi", TGrid1.DGV.Rows.Count - 1).Value = CA_KART.CARI.C02_adi
							TGrid1.DGV("a_mik", TGrid1.DGV.Rows.Count - 1).Value = 1
							TGrid1.DGV("a_fadres1", TGrid1.DGV.Rows.Count - 1).Value = CA_KART.CARI.C06_fadres1
							TGrid1.DGV("a_fadres2", TGrid1.DGV.Rows.Count - 1).Value = CA_KART.CARI.C07_fadres2
							TGrid1.DGV("a_fadres3", TGrid1.DGV.Rows.Count - 1).Value = CA_KART.CARI.C08_fadres3
							TGrid1.DGV("a_fsehir", TGrid1.DGV.Rows.Count - 1).Value = CA_KART.CARI.C12_fsehir
							TGrid1.DGV("a_telefon", TGrid1.DGV.Rows.Count - 1).Value = CA_KART.CARI.C09_ftel
							TGrid1.DGV("a_fax", TGrid1.DGV.Rows.Count - 1).Value = CA_KART.CARI.C10_ffax
							' Appending after the fill keeps a blank row at the end, which the
							' next iteration and later typing use as the entry row.
							TGrid1.DGV.Rows.Add(1)
							TGrid1.Enabled = True
						End If
					End If
				Next
				' Reassigning the saved current cell after Focus returns the cursor to the cell
				' the user was on before the picker opened.
				Dim cll As DataGridViewCell = TGrid1.DGV.CurrentCell
				TGrid1.Focus()
				TGrid1.DGV.CurrentCell = cll
				GoTo sonx
			Else
				KODUM = ""
			End If
			frmCAR.Dispose()
			TGrid1.Enabled = True

			If KODUM <> "" Then

				H_Hucre = TGrid1.DGV("bos", SIRA)
				TGrid1.DGV.CurrentCell = H_Hucre

				TGrid1.DGV("a_kod", SIRA).Value = KODUM
				H_Hucre = TGrid1.DGV("a_kod", SIRA)
				TGrid1.DGV.CurrentCell = H_Hucre

				H_Hucre = TGrid1.DGV("bos", SIRA)
				TGrid1.DGV.CurrentCell = H_Hucre

				H_Hucre = TGrid1.DGV("a_kod", SIRA)
				TGrid1.DGV.CurrentCell = H_Hucre
			End If
		End If
sonx:
	End Sub
	''' <summary>
	''' Handles keys pressed in the grid, with H being the cell that had focus; only a grid hosted
	''' in a parent named TGrid1 is handled. Return advances along the row and then to another row.
	''' F3 on a_kod opens the account picker and puts the chosen code into the cell.
	''' </summary>
	Sub EYAZ_GridTus(ByVal e As System.Windows.Forms.Keys, ByVal H As System.Windows.Forms.DataGridViewCell)
		Dim KOLON, SIRA As Integer
		Dim vKOD, vv_MKOD, CH, SQL, DEPO, FISNO, CIK, ADR As String
		Dim FIS_NOX, MIKX As Long
		Dim BIRIM_FIYATX, TOPLAM_FIYATX As Double
		Dim STOKX, BIRIMX, OLD_STOKX As String
		Dim t_BIR, t_DEPO, t_FIS As New DataTable
		Dim KODUM, ACIKLAMA As String
		Dim FIYATX As Double
		Dim ESKI_ID As Integer
		Dim KOLON_ADI As String = ""

		KOLON = H.ColumnIndex
		SIRA = H.RowIndex


		If H.DataGridView.Parent.Name = "TGrid1" Then
			If UCase(e.ToString) = "RETURN" Then

				KOLON_ADI = TGrid1.DGV.Columns(KOLON).Name

				' Moving the current cell to bos and back makes a_kod the cell just left. When
				' TGrid1 raises its active-cell-changed event, the handler below then runs the
				' account lookup on the typed code before TAB moves on.
				If KOLON_ADI = "a_kod" Then
					H_Hucre = TGrid1.DGV("bos", SIRA)
					TGrid1.DGV.CurrentCell = H_Hucre

					H_Hucre = TGrid1.DGV("a_kod", SIRA)
					TGrid1.DGV.CurrentCell = H_Hucre
					SendKeys.Send("{TAB}")
				End If
				' Looks one column ahead. On the last column (index 11), Columns(12) throws; the
				' exception is ignored and the name stays S. Return on a_id (index 10) reads S and
				' falls through to the row move, while Return on a_fax (index 9) reads a_id and
				' exits.
				If KOLON_ADI <> "S" Then
					Try
						KOLON_ADI = TGrid1.DGV.Columns(KOLON + 1).Name
					Catch ex As Exception
					End Try
				End If
				If KOLON_ADI <> "S" Then GoTo sonx
				' Not on the last row: the edit is committed and the caret goes to column 0 of the
				' next row. On the last row, a new row is added only when a_adi holds a name; a
				' cell with no value counts as empty. A row without an account therefore keeps the
				' caret in its own column 0 instead of adding blank rows. Example: with three
				' rows, Return at the end of row 2 with a_adi empty stays on row 2.
				If SIRA < TGrid1.DGV.RowCount - 1 Then
					TGrid1.DGV.EndEdit()
					Dim CL As DataGridViewCell = TGrid1.DGV(0, SIRA + 1)
					TGrid1.DGV.CurrentCell = CL
					TGrid1.DGV.BeginEdit(True)
				Else
					If TGrid1.DGV("a_adi", SIRA).Value <> "" Then
						TGrid1.DGV.EndEdit()
						TGrid1.DGV.Rows.Add()
						Dim CL As DataGridViewCell = TGrid1.DGV(0, TGrid1.DGV.Rows.Count - 1)
						TGrid1.DGV.CurrentCell = CL
						TGrid1.DGV.BeginEdit(True)
					Else
						TGrid1.DGV.EndEdit()
						Dim CL As DataGridViewCell = TGrid1.DGV(0, SIRA)
						TGrid1.DGV.CurrentCell = CL
						TGrid1.DGV.BeginEdit(True)
					End If
				End If
				GoTo sonx
			End If
			' F3 on a_kod writes only the chosen code. The same bos and a_kod toggle used for
			' Return then lets the cell-change handler fill the remaining fields from the account
			' record.
			If TGrid1.DGV.Columns(KOLON).Name = "a_kod" Then
				If UCase(e.ToString) = "F3" Then
					TGrid1.Enabled = False

					Dim frmCAR As New CARI_Y
					frmCAR.ShowDialog()
					If frmCAR.KOD <> "" Then
						KODUM = frmCAR.KOD
					Else
						KODUM = ""
					End If
					frmCAR.Dispose()
					TGrid1.Enabled = True

					If KODUM <> "" Then

						H_Hucre = TGrid1.DGV("bos", SIRA)
						TGrid1.DGV.CurrentCell = H_Hucre

						TGrid1.DGV("a_kod", SIRA).Value = KODUM
						H_Hucre = TGrid1.DGV("a_kod", SIRA)
						TGrid1.DGV.CurrentCell = H_Hucre

						H_Hucre = TGrid1.DGV("bos", SIRA)
						TGrid1.DGV.CurrentCell = H_Hucre

						H_Hucre = TGrid1.DGV("a_kod", SIRA)
						TGrid1.DGV.CurrentCell = H_Hucre

						GoTo sonx
					End If
				End If
			End If
		End If
sonx:
	End Sub

	Private Sub TGrid1_PaddingChanged(sender As Object, e As System.EventArgs) Handles TGrid1.PaddingChanged

	End Sub

	''' <summary>
	''' Runs when the grid's active cell changes; Bir_Onceki_Hucre is the cell that was left. When
	''' that cell is a_kod, the code is looked up through CA_KART and that row, not the current one,
	''' is filled or cleared.
	''' </summary>
	Private Sub TGrid1_xEYAZ_Aktif_Hucre_Degisti(sender As Object, e As System.EventArgs, Bir_Onceki_Hucre As System.Windows.Forms.DataGridViewCell) Handles TGrid1.xEYAZ_Aktif_Hucre_Degisti
		Dim Kolon_adi, Kodum As String
		Dim A As String = ""
		Dim AY As Double = 0
		Dim OzelKodu As String = ""
		Dim SQL As String = ""
		Dim Satirim As Integer
		Dim t_KOD As New DataTable
		Try
			' Reassigning the current cell to itself before BeginEdit opens the cell just entered
			' for typing. If this throws, for example when there is no current cell, the method
			' exits before any lookup.
			H_Hucre = TGrid1.DGV.CurrentCell
			TGrid1.DGV.CurrentCell = H_Hucre
			TGrid1.DGV.BeginEdit(True)
		Catch ex As Exception
			Exit Sub
		End Try

		Kolon_adi = TGrid1.DGV.Columns(Bir_Onceki_Hucre.ColumnIndex).Name

		If Kolon_adi = "a_kod" Then
			Kodum = eyazdll4.NULA(TGrid1.DGV, Bir_Onceki_Hucre.RowIndex, "a_kod")
			Try

				CA_KART.BUL_KOD(Kodum)
				If CA_KART.BULDUK_MU = True Then
					' Fields are rewritten only when the found account differs from the row's
					' stored a_id. Leaving a_kod on a row that already holds that account keeps
					' any edited addresses and quantity. Choosing a different account resets a_mik
					' to 1 and replaces every address field.
					If eyazdll4.NULA(TGrid1.DGV, Bir_Onceki_Hucre.RowIndex, "a_id") <> CA_KART.CARI.C00_id Then
						Dim CurC As DataGridViewCell = TGrid1.DGV.CurrentCell
						' The grid is disabled during the writes, then re-enabled and focused, and
						' the saved current cell is restored. The cursor ends on the cell the user
						' moved to, not on the row being filled.
						TGrid1.Enabled = False
						TGrid1.DGV("a_id", Bir_Onceki_Hucre.RowIndex).Value = CA_KART.CARI.C00_id
						TGrid1.DGV("a_kod", Bir_Onceki_Hucre.RowIndex).Value = CA_KART.CARI.C01_kod
						TGrid1.DGV("a_adi", Bir_Onceki_Hucre.RowIndex).Value = CA_KART.CARI.C02_adi
						TGrid1.DGV("a_mik", Bir_Onceki_Hucre.RowIndex).Value = 1
						TGrid1.DGV("a_fadres1", Bir_Onceki_Hucre.RowIndex).Value = CA_KART.CARI.C06_fadres1
						TGrid1.DGV("a_fadres2", Bir_Onceki_Hucre.RowIndex).Value = CA_KART.CARI.C07_fadres2
						TGrid1.DGV("a_fadres3", Bir_Onceki_Hucre.RowIndex).Value = CA_KART.CARI.C08_fadres3
						TGrid1.DGV("a_fsehir", Bir_Onceki_Hucre.RowIndex).Value = CA_KART.CARI.C12_fsehir
						TGrid1.DGV("a_telefon", Bir_Onceki_Hucre.RowIndex).Value = CA_KART.CARI.C09_ftel
						TGrid1.DGV("a_fax", Bir_Onceki_Hucre.RowIndex).Value = CA_KART.CARI.C10_ffax

						TGrid1.Enabled = True
						TGrid1.Focus()
						TGrid1.DGV.CurrentCell = CurC
					End If
				Else
					' Unknown code: the row is blanked and a_id is set to 0. The warning appears
					' only when a code was typed, so emptying the code cell clears the row without
					' a message.
					Dim CurC As DataGridViewCell = TGrid1.DGV.CurrentCell
					TGrid1.Enabled = False
					TGrid1.DGV("a_id", Bir_Onceki_Hucre.RowIndex).Value = 0
					TGrid1.DGV("a_kod", Bir_Onceki_Hucre.RowIndex).Value = ""
					TGrid1.DGV("a_adi", Bir_Onceki_Hucre.RowIndex).Value = ""
					TGrid1.DGV("a_mik", Bir_Onceki_Hucre.RowIndex).Value = 1
					TGrid1.DGV("a_fadres1", Bir_Onceki_Hucre.RowIndex).Value = ""
					TGrid1.DGV("a_fadres2", Bir_Onceki_Hucre.RowIndex).Value = ""
					TGrid1.DGV("a_fadres3", Bir_Onceki_Hucre.RowIndex).Value = ""
					TGrid1.DGV("a_fsehir", Bir_Onceki_Hucre.RowIndex).Value = ""
					TGrid1.DGV("a_telefon", Bir_Onceki_Hucre.RowIndex).Value = ""
					TGrid1.DGV("a_fax", Bir_Onceki_Hucre.RowIndex).Value = ""

					TGrid1.Enabled = True
					TGrid1.Focus()
					TGrid1.DGV.CurrentCell = CurC
					If Kodum <> "" Then MKUTU("Hatalı Cari Kodu", "T", "Uyarı")
					TGrid1.Focus()
				End If
			Catch ex As Exception
			End Try
		End If

	End Sub

	''' <summary>
	''' Saves the grid. It deletes every Adres_Etiket row of the current user, then inserts one row
	''' per grid row, the trailing blank row included, so after a save the table holds exactly the
	''' grid's rows. Numeric fields go in unquoted through NULN; text fields pass through SqlMetin
	''' inside single quotes.
	''' </summary>
	Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
		Dim SQL As String = ""
		Dim Satirim As Integer = 0
		SQL = "DELETE "
		SQL &= " FROM " & KUL.tfrm & "Adres_Etiket"
		SQL &= " WHERE a_uid = " & Val(KUL.KOD) & ""
		SQL_KOS(SQL, False)
		For Satirim = 0 To TGrid1.DGV.Rows.Count - 1
			SQL = ""
			SQL = "INSERT INTO " & KUL.tfrm & "Adres_Etiket (a_uid, a_id, a_mik, a_fadres1, a_fadres2, a_fadres3, a_fsehir, a_telefon, a_fax)"
			SQL &= " VALUES "
			SQL &= " ( "
			SQL &= " " & Val(KUL.KOD) & ", "
			SQL &= " " & NULN(TGrid1.DGV, Satirim, "a_id") & ", "
			SQL &= " " & NULN(TGrid1.DGV, Satirim, "a_mik") & ", "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres1")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres2")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres3")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fsehir")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_telefon")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fax")) & "' "
			SQL &= " ) "
			SQL_KOS(SQL, False)
		Next

		MKUTU("Kayıt Tamamlandı.", "T", "Bilgi")
	End Sub

	''' <summary>
	''' Saves the grid exactly as Button7 does, then rebuilds the per-copy rows and opens the report
	''' viewer with the file chosen in ComboBox1.
	''' </summary>
	Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
		Dim SQL As String = ""
		Dim Satirim As Integer = 0
		Dim IDX As Integer = 0
		Dim t_etiket, t_1, t_2 As New DataTable
		SQL = "DELETE "
		SQL &= " FROM " & KUL.tfrm & "Adres_Etiket"
		SQL &= " WHERE a_uid = " & Val(KUL.KOD) & ""
		SQL_KOS(SQL, False)

		For Satirim = 0 To TGrid1.DGV.Rows.Count - 1
			SQL = ""
			SQL = "INSERT INTO " & KUL.tfrm & "Adres_Etiket (a_uid, a_id, a_mik, a_fadres1, a_fadres2, a_fadres3, a_fsehir, a_telefon, a_fax)"
			SQL &= " VALUES "
			SQL &= " ( "
			SQL &= " " & Val(KUL.KOD) & ", "
			SQL &= " " & NULN(TGrid1.DGV, Satirim, "a_id") & ", "
			SQL &= " " & NULN(TGrid1.DGV, Satirim, "a_mik") & ", "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres1")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres2")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres3")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fsehir")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_telefon")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fax")) & "' "
			SQL &= " ) "
			SQL_KOS(SQL, False)
		Next

		' Adres_Etikets is cleared for the user before the rebuild, so copies from an earlier
		' print do not add to this one.
		SQL = "DELETE "
		SQL &= " FROM " & KUL.tfrm & "Adres_Etikets"
		SQL &= " WHERE a_uid = " & Val(KUL.KOD) & ""
		SQL_KOS(SQL, False)

		SQL = "SELECT a_uid, a_id, a_mik"
		SQL &= " FROM " & KUL.tfrm & "Adres_Etiket"
		SQL &= " WHERE a_uid = " & Val(KUL.KOD) & ""
		t_etiket = SQL_TABLO(SQL, "T", False, False, False)

		' Each saved row becomes a_mik rows numbered by a_sira from 1. Example: a_mik 3 gives
		' a_sira 1, 2 and 3, while a_mik 0 or negative runs the inner loop zero times and that
		' account gets no label. The count is read back from the table, so it is the value as
		' stored.
		For Satirim = 0 To t_etiket.Rows.Count - 1
			IDX = NULN(t_etiket, Satirim, "a_mik")
			For I = 1 To IDX
				SQL = ""
				SQL = "INSERT INTO " & KUL.tfrm & "Adres_Etikets (a_uid, a_id, a_sira)"
				SQL &= " VALUES "
				SQL &= " ( "
				SQL &= " " & Val(KUL.KOD) & ", "
				SQL &= " " & NULN(t_etiket, Satirim, "a_id") & ", "
				SQL &= " " & I & " "
				SQL &= " ) "
				SQL_KOS(SQL, False)
			Next
		Next

		' The join yields one result row per copy, ordered by account code, with all account
		' columns plus the label's own address fields under Et_ aliases. Etiket is matched on a_id
		' and user only. An account entered on two grid rows with a_mik 1 each gives two copy
		' rows, each matching both label rows, so four result rows.
		SQL = ""
		SQL = "SELECT "
		SQL &= " Cari.a_kod, Cari.a_adi, Cari.a_aadi, Cari.a_ilgili, Cari.a_unvan1, Cari.a_unvan2, Cari.a_fadres1, Cari.a_fadres2, Cari.a_fadres3, Cari.a_ftel, Cari.a_ffax, Cari.a_fgsm, "
		SQL &= " Cari.a_fsehir, Cari.a_femail, Cari.a_fweb, Cari.a_sadres1, Cari.a_sadres2, Cari.a_sadres3, Cari.a_stel, Cari.a_sfax, Cari.a_sgsm, Cari.a_ssehir, Cari.a_semail, "
		SQL &= " Cari.a_sweb, Cari.a_vn, Cari.a_vd, Cari.a_htur, Cari.a_hgrp, Cari.a_risklim, Cari.a_risk, Cari.a_iskmeb, Cari.a_iskoran, Cari.a_ack, Cari.a_barkod, Cari.a_cuser, "
		SQL &= " Cari.a_cdate, Cari.a_ctime, Cari.a_muser, Cari.a_mdate, Cari.a_mtime, Cari.a_abakiye, Cari.a_bbakiye, Cari.a_bakiye, Cari.a_bakiyetur, Cari.a_bloke, Cari.a_ack2, "
		SQL &= " Cari.a_grup1, Cari.a_grup2, Cari.a_grup3, Cari.a_issicno, Cari.a_issicaltar, Cari.a_hpid, Cari.a_hpidsat, Cari.a_vguna, Cari.a_vguns, Cari.a_puan, Cari.a_fistel1, "
		SQL &= " Cari.a_fistel2, Cari.a_fgsm2, Cari.a_perid, Cari.a_dborc, Cari.a_dalacak, Cari.a_seviye, Cari.a_sevnot, Cari.a_dborcvadetar, Cari.a_dalacakvadetar, Cari.a_ayvadeor, "
		SQL &= " Cari.a_akpas, Cari.a_kef1_tck, Cari.a_kef1_adi, Cari.a_kef1_tlf, Cari.a_kef1_gsm, Cari.a_kef1_adr1, Cari.a_kef1_adr2, Cari.a_kef1_adr3, Cari.a_kef1_baba, "
		SQL &= " Cari.a_kef1_ana, Cari.a_kef1_dyer, Cari.a_kef1_dtar, Cari.a_kef2_tck, Cari.a_kef2_adi, Cari.a_kef2_tlf, Cari.a_kef2_gsm, Cari.a_kef2_adr1, Cari.a_kef2_adr2, "
		SQL &= " Cari.a_kef2_adr3, Cari.a_kef2_baba, Cari.a_kef2_ana, Cari.a_kef2_dyer, Cari.a_kef2_dtar, Cari.a_aonk, Cari.a_aon, Cari.a_son, Cari.a_sonk, Cari.a_ogrup1, "
		SQL &= " Cari.a_ogrup2, Cari.a_ogrup3, Cari.a_ogrup4, Cari.a_fpkod, Cari.a_fulke, Cari.a_spkod, Cari.a_sulke, "
		SQL &= " Etiket.a_fadres1 AS Et_Adres1, Etiket.a_fadres2 AS Et_Adres2, Etiket.a_fadres3 AS Et_Adres3, Etiket.a_fsehir AS Et_Sehir, Etiket.a_telefon AS Et_Telefon, Etiket.a_fax AS Et_Fax"
		SQL &= " FROM         "
		SQL &= " " & KUL.tfrm & "Adres_Etikets AS ADR INNER JOIN"
		SQL &= " " & KUL.tfrm & "cari AS Cari ON ADR.a_id = Cari.a_id INNER JOIN"
		SQL &= " " & KUL.tfrm & "Adres_Etiket AS Etiket ON ADR.a_id = Etiket.a_id AND ADR.a_uid = Etiket.a_uid"
		SQL &= " WHERE ADR.a_uid = " & Val(KUL.KOD) & ""
		SQL &= " ORDER BY Cari.a_kod"
		' The same query runs twice into two separate tables, which are passed to the viewer as
		' R_VERI and R_VERI1.
		t_1 = SQL_TABLO(SQL, "T", False, False, False)
		t_2 = SQL_TABLO(SQL, "T", False, False, False)
		Dim fr1 As New FR_Goster
		fr1.R_TUR = "DATA1"
		fr1.R_VERI = t_1
		fr1.R_VERI1 = t_2
		fr1.R_DOSYA = ComboBox1.Text
		fr1.R_SQL = ""
		' The viewer is shown non-modally as an MDI child of genel.F_ANA, so this method returns
		' while the report is still open.
		fr1.MdiParent = genel.F_ANA
		fr1.Show()
	End Sub

	''' <summary>
	''' Removes the selected rows from the saved list. Button7_Click runs first so unsaved grid
	''' edits are stored, and its completion message appears too. Each selected row is then deleted
	''' by a_id, which removes every saved row for that account, not only the selected one. An
	''' exception silently stops the deletions, but Bul still reloads the grid.
	''' </summary>
	Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
		Dim SQL As String
		Dim Satirim As Integer = 0
		Button7_Click(sender, e)
		Try
			For Satirim = 0 To TGrid1.DGV.Rows.Count - 1
				If TGrid1.DGV.Rows(Satirim).Selected = True Then
					SQL = ""
					SQL = "DELETE FROM " & KUL.tfrm & "Adres_Etiket"
					SQL &= " WHERE (a_uid = " & Val(KUL.KOD) & ") AND (a_id = " & NULN(TGrid1.DGV, Satirim, "a_id") & ")"
					SQL_KOS(SQL, False)
				End If
			Next
		Catch ex As Exception
		End Try
		Bul()
	End Sub

	Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
		' Dispose closes the form; grid edits not yet saved are not written anywhere.
		Me.Dispose()
	End Sub

	''' <summary>
	''' Same save and copy expansion as Button23, except that a_telefon and a_fax are not in the
	''' INSERT column list, so this path does not write those two columns. It then opens
	''' Fr_rapor_Sec instead of the viewer.
	''' </summary>
	Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
		Dim SQL As String = ""
		Dim Satirim As Integer = 0
		Dim IDX As Integer = 0
		Dim t_etiket, t_1, t_2 As New DataTable
		SQL = "DELETE "
		SQL &= " FROM " & KUL.tfrm & "Adres_Etiket"
		SQL &= " WHERE a_uid = " & Val(KUL.KOD) & ""
		SQL_KOS(SQL, False)

		For Satirim = 0 To TGrid1.DGV.Rows.Count - 1
			SQL = "INSERT INTO " & KUL.tfrm & "Adres_Etiket (a_uid, a_id, a_mik, a_fadres1, a_fadres2, a_fadres3, a_fsehir)"
			SQL &= " VALUES "
			SQL &= " ( "
			SQL &= " " & Val(KUL.KOD) & ", "
			SQL &= " " & NULN(TGrid1.DGV, Satirim, "a_id") & ", "
			SQL &= " " & NULN(TGrid1.DGV, Satirim, "a_mik") & ", "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres1")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres2")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres3")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fsehir")) & "' "
			SQL &= " ) "
			SQL_KOS(SQL, False)
		Next

		SQL = "DELETE "
		SQL &= " FROM " & KUL.tfrm & "Adres_Etikets"
		SQL &= " WHERE a_uid = " & Val(KUL.KOD) & ""
		SQL_KOS(SQL, False)

		SQL = "SELECT a_uid, a_id, a_mik"
		SQL &= " FROM " & KUL.tfrm & "Adres_Etiket"
		SQL &= " WHERE a_uid = " & Val(KUL.KOD) & ""
		t_etiket = SQL_TABLO(SQL, "T", False, False, False)

		For Satirim = 0 To t_etiket.Rows.Count - 1
			IDX = NULN(t_etiket, Satirim, "a_mik")
			For I = 1 To IDX
				SQL = ""
				SQL = "INSERT INTO " & KUL.tfrm & "Adres_Etikets (a_uid, a_id, a_sira)"
				SQL &= " VALUES "
				SQL &= " ( "
				SQL &= " " & Val(KUL.KOD) & ", "
				SQL &= " " & NULN(t_etiket, Satirim, "a_id") & ", "
				SQL &= " " & I & " "
				SQL &= " ) "
				SQL_KOS(SQL, False)
			Next
		Next

		eyazdll4.FARE(Me, 0)
		Dim fr1 As New Fr_rapor_Sec
		fr1.X_SINIF = 1
		fr1.X_Tur = 1
		fr1.X_Id = 1
		fr1.Show()
	End Sub

	Private Sub TGrid1_Load(sender As Object, e As EventArgs) Handles TGrid1.Load

	End Sub

	''' <summary>
	''' Prints labels through a text template. It saves the grid and expands copies like Button23,
	''' then runs the same join; here Etiket is matched through CARI.a_id, which equals ADR.a_id by
	''' the first join. It then writes one filled template per result row to out.txt and hands that
	''' file to yaz.bat.
	''' </summary>
	Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
		Dim SQL As String = ""
		Dim Satirim As Integer = 0
		Dim IDX As Integer = 0
		Dim t_etiket, t_1, t_2 As New DataTable
		Dim txt_KOD As String = ""
		Dim txt_LINE As String = ""

		SQL = "DELETE "
		SQL &= " FROM " & KUL.tfrm & "Adres_Etiket"
		SQL &= " WHERE a_uid = " & Val(KUL.KOD) & ""
		SQL_KOS(SQL, False)

		For Satirim = 0 To TGrid1.DGV.Rows.Count - 1
			SQL = "INSERT INTO " & KUL.tfrm & "Adres_Etiket (a_uid, a_id, a_mik, a_fadres1, a_fadres2, a_fadres3, a_fsehir, a_telefon, a_fax)"
			SQL &= " VALUES "
			SQL &= " ( "
			SQL &= " " & Val(KUL.KOD) & ", "
			SQL &= " " & NULN(TGrid1.DGV, Satirim, "a_id") & ", "
			SQL &= " " & NULN(TGrid1.DGV, Satirim, "a_mik") & ", "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres1")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres2")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fadres3")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fsehir")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_telefon")) & "', "
			SQL &= " '" & SqlMetin(NULA(TGrid1.DGV, Satirim, "a_fax")) & "' "
			SQL &= " ) "
			SQL_KOS(SQL, False)
		Next

		SQL = "DELETE "
		SQL &= " FROM " & KUL.tfrm & "Adres_Etikets"
		SQL &= " WHERE a_uid = " & Val(KUL.KOD) & ""
		SQL_KOS(SQL, False)

		SQL = "SELECT a_uid, a_id, a_mik"
		SQL &= " FROM " & KUL.tfrm & "Adres_Etiket"
		SQL &= " WHERE a_uid = " & Val(KUL.KOD) & ""
		t_etiket = SQL_TABLO(SQL, "T", False, False, False)

		For Satirim = 0 To t_etiket.Rows.Count - 1
			IDX = NULN(t_etiket, Satirim, "a_mik")
			For I = 1 To IDX
				SQL = ""
				SQL = "INSERT INTO " & KUL.tfrm & "Adres_Etikets (a_uid, a_id, a_sira)"
				SQL &= " VALUES "
				SQL &= " ( "
				SQL &= " " & Val(KUL.KOD) & ", "
				SQL &= " " & NULN(t_etiket, Satirim, "a_id") & ", "
				SQL &= " " & I & " "
				SQL &= " ) "
				SQL_KOS(SQL, False)
			Next
		Next
		SQL = ""
		SQL = "SELECT "
		SQL &= " CARI.a_kod, "
		SQL &= " CARI.a_adi, "
		SQL &= " CARI.a_aadi, "
		SQL &= " CARI.a_ilgili, "
		SQL &= " CARI.a_unvan1, "
		SQL &= " CARI.a_unvan2, "
		SQL &= " CARI.a_fadres1, "
		SQL &= " CARI.a_fadres2, "
		SQL &= " CARI.a_fadres3, "
		SQL &= " CARI.a_ftel, "
		SQL &= " CARI.a_ffax, "
		SQL &= " CARI.a_fgsm, "
		SQL &= " CARI.a_fsehir, "
		SQL &= " CARI.a_femail, "
		SQL &= " CARI.a_fweb, "
		SQL &= " CARI.a_sadres1, "
		SQL &= " CARI.a_sadres2, "
		SQL &= " CARI.a_sadres3, "
		SQL &= " CARI.a_stel, "
		SQL &= " CARI.a_sfax, "
		SQL &= " CARI.a_sgsm, "
		SQL &= " CARI.a_ssehir, "
		SQL &= " CARI.a_semail, "
		SQL &= " CARI.a_sweb, "
		SQL &= " CARI.a_vn, "
		SQL &= " CARI.a_vd, "
		SQL &= " CARI.a_htur, "
		SQL &= " CARI.a_hgrp, "
		SQL &= " CARI.a_risklim, "
		SQL &= " CARI.a_risk, "
		SQL &= " CARI.a_iskmeb, "
		SQL &= " CARI.a_iskoran, "
		SQL &= " CARI.a_ack, "
		SQL &= " CARI.a_barkod, "
		SQL &= " CARI.a_cuser, "
		SQL &= " CARI.a_cdate, "
		SQL &= " CARI.a_ctime, "
		SQL &= " CARI.a_muser, "
		SQL &= " CARI.a_mdate, "
		SQL &= " CARI.a_mtime, "
		SQL &= " CARI.a_abakiye, "
		SQL &= " CARI.a_bbakiye, "
		SQL &= " CARI.a_bakiye, "
		SQL &= " CARI.a_bakiyetur, "
		SQL &= " CARI.a_bloke, "
		SQL &= " CARI.a_ack2, "
		SQL &= " CARI.a_grup1, "
		SQL &= " CARI.a_grup2, "
		SQL &= " CARI.a_grup3, "
		SQL &= " CARI.a_issicno, "
		SQL &= " CARI.a_issicaltar, "
		SQL &= " CARI.a_hpid, "
		SQL &= " CARI.a_hpidsat, "
		SQL &= " CARI.a_vguna, "
		SQL &= " CARI.a_vguns, "
		SQL &= " CARI.a_puan, "
		SQL &= " CARI.a_fistel1, "
		SQL &= " CARI.a_fistel2, "
		SQL &= " CARI.a_fgsm2, "
		SQL &= " CARI.a_perid, "
		SQL &= " CARI.a_dborc, "
		SQL &= " CARI.a_dalacak, "
		SQL &= " CARI.a_seviye, "
		SQL &= " CARI.a_sevnot, "
		SQL &= " CARI.a_dborcvadetar, "
		SQL &= " CARI.a_dalacakvadetar, "
		SQL &= " CARI.a_ayvadeor, "
		SQL &= " CARI.a_akpas, "
		SQL &= " CARI.a_kef1_tck, "
		SQL &= " CARI.a_kef1_adi, "
		SQL &= " CARI.a_kef1_tlf, "
		SQL &= " CARI.a_kef1_gsm, "
		SQL &= " CARI.a_kef1_adr1, "
		SQL &= " CARI.a_kef1_adr2, "
		SQL &= " CARI.a_kef1_adr3, "
		SQL &= " CARI.a_kef1_baba, "
		SQL &= " CARI.a_kef1_ana, "
		SQL &= " CARI.a_kef1_dyer, "
		SQL &= " CARI.a_kef1_dtar, "
		SQL &= " CARI.a_kef2_tck, "
		SQL &= " CARI.a_kef2_adi, "
		SQL &= " CARI.a_kef2_tlf, "
		SQL &= " CARI.a_kef2_gsm, "
		SQL &= " CARI.a_kef2_adr1, "
		SQL &= " CARI.a_kef2_adr2, "
		SQL &= " CARI.a_kef2_adr3, "
		SQL &= " CARI.a_kef2_baba, "
		SQL &= " CARI.a_kef2_ana, "
		SQL &= " CARI.a_kef2_dyer, "
		SQL &= " CARI.a_kef2_dtar, "
		SQL &= " CARI.a_aonk, "
		SQL &= " CARI.a_aon, "
		SQL &= " CARI.a_son, "
		SQL &= " CARI.a_sonk, "
		SQL &= " CARI.a_ogrup1, "
		SQL &= " CARI.a_ogrup2, "
		SQL &= " CARI.a_ogrup3, "
		SQL &= " CARI.a_ogrup4, "
		SQL &= " CARI.a_fpkod, "
		SQL &= " CARI.a_fulke, "
		SQL &= " CARI.a_spkod, "
		SQL &= " CARI.a_sulke, "
		SQL &= " Etiket.a_fadres1 AS Et_Adres1, "
		SQL &= " Etiket.a_fadres2 AS Et_Adres2, "
		SQL &= " Etiket.a_fadres3 AS Et_Adres3, "
		SQL &= " Etiket.a_fsehir AS Et_Sehir, "
		SQL &= " Etiket.a_telefon AS Et_Telefon, "
		SQL &= " Etiket.a_fax AS Et_Fax"
		SQL &= " FROM         "
		SQL &= " " & KUL.tfrm & "Adres_Etikets AS ADR INNER JOIN"
		SQL &= " " & KUL.tfrm & "cari AS CARI ON ADR.a_id = CARI.a_id INNER JOIN"
		SQL &= " " & KUL.tfrm & "Adres_Etiket AS Etiket ON CARI.a_id = Etiket.a_id AND ADR.a_uid = Etiket.a_uid"
		SQL &= " WHERE ADR.a_uid = " & Val(KUL.KOD) & ""
		SQL &= " ORDER BY CARI.a_kod"
		t_1 = SQL_TABLO(SQL, "T", False, False, False)

		Try
			' The template cari.ldf is read whole from the current working directory through file
			' number 1; LOF gives its length, so InputString reads every character. On failure a
			' message is shown and nothing is written.
			FileOpen(1, "cari.ldf", OpenMode.Input)
			txt_KOD = InputString(1, LOF(1))
			FileClose(1)
		Catch ex As Exception
			SORU("Hata : ", Sozlukde_Bul("barkod tasarım dosyası açılamadı  ", L_LISAN) & "cari.ldf", "T")
			Exit Sub
		End Try
		Try
			' File number 1 is free again here because the template was closed. out.txt is
			' created, or overwritten, in the current directory.
			FileOpen(1, "out.txt", OpenMode.Output)
		Catch ex As Exception
			SORU("Hata : ", Sozlukde_Bul("barkod dosyası oluşturulamıyor  ", L_LISAN) & "out.txt", "T")
			Exit Sub
		End Try
		' Each result row starts from a fresh copy of the template, and each @name placeholder is
		' replaced by that column's value. Where one placeholder is a prefix of another, the
		' longer one is replaced first: @a_fgsm2 before @a_fgsm, @a_ack2 before @a_ack,
		' @a_bakiyetur before @a_bakiye, @a_hpidsat before @a_hpid, @a_aonk before @a_aon.
		' Replacing @a_fgsm first would turn @a_fgsm2 into the value followed by 2, so new fields
		' must keep this order.
		For I = 0 To t_1.Rows.Count - 1
			txt_LINE = txt_KOD
			txt_LINE = txt_LINE.Replace("@a_kod", NULA(t_1, I, "a_kod"))
			txt_LINE = txt_LINE.Replace("@a_adi", NULA(t_1, I, "a_adi"))
			txt_LINE = txt_LINE.Replace("@a_aadi", NULA(t_1, I, "a_aadi"))
			txt_LINE = txt_LINE.Replace("@a_ilgili", NULA(t_1, I, "a_ilgili"))
			txt_LINE = txt_LINE.Replace("@a_unvan1", NULA(t_1, I, "a_unvan1"))
			txt_LINE = txt_LINE.Replace("@a_unvan2", NULA(t_1, I, "a_unvan2"))
			txt_LINE = txt_LINE.Replace("@a_fadres1", NULA(t_1, I, "a_fadres1"))
			txt_LINE = txt_LINE.Replace("@a_fadres2", NULA(t_1, I, "a_fadres2"))
			txt_LINE = txt_LINE.Replace("@a_fadres3", NULA(t_1, I, "a_fadres3"))
			txt_LINE = txt_LINE.Replace("@a_ftel", NULA(t_1, I, "a_ftel"))
			txt_LINE = txt_LINE.Replace("@a_ffax", NULA(t_1, I, "a_ffax"))
			txt_LINE = txt_LINE.Replace("@a_fgsm2", NULA(t_1, I, "a_fgsm2"))
			txt_LINE = txt_LINE.Replace("@a_fgsm", NULA(t_1, I, "a_fgsm"))
			txt_LINE = txt_LINE.Replace("@a_fsehir", NULA(t_1, I, "a_fsehir"))
			txt_LINE = txt_LINE.Replace("@a_femail", NULA(t_1, I, "a_femail"))
			txt_LINE = txt_LINE.Replace("@a_fweb", NULA(t_1, I, "a_fweb"))
			txt_LINE = txt_LINE.Replace("@a_sadres1", NULA(t_1, I, "a_sadres1"))
			txt_LINE = txt_LINE.Replace("@a_sadres2", NULA(t_1, I, "a_sadres2"))
			txt_LINE = txt_LINE.Replace("@a_sadres3", NULA(t_1, I, "a_sadres3"))
			txt_LINE = txt_LINE.Replace("@a_stel", NULA(t_1, I, "a_stel"))
			txt_LINE = txt_LINE.Replace("@a_sfax", NULA(t_1, I, "a_sfax"))
			txt_LINE = txt_LINE.Replace("@a_sgsm", NULA(t_1, I, "a_sgsm"))
			txt_LINE = txt_LINE.Replace("@a_ssehir", NULA(t_1, I, "a_ssehir"))
			txt_LINE = txt_LINE.Replace("@a_semail", NULA(t_1, I, "a_semail"))
			txt_LINE = txt_LINE.Replace("@a_sweb", NULA(t_1, I, "a_sweb"))
			txt_LINE = txt_LINE.Replace("@a_vn", NULA(t_1, I, "a_vn"))
			txt_LINE = txt_LINE.Replace("@a_vd", NULA(t_1, I, "a_vd"))
			txt_LINE = txt_LINE.Replace("@a_htur", NULA(t_1, I, "a_htur"))
			txt_LINE = txt_LINE.Replace("@a_hgrp", NULA(t_1, I, "a_hgrp"))
			txt_LINE = txt_LINE.Replace("@a_risklim", NULA(t_1, I, "a_risklim"))
			txt_LINE = txt_LINE.Replace("@a_risk", NULA(t_1, I, "a_risk"))
			txt_LINE = txt_LINE.Replace("@a_iskmeb", NULA(t_1, I, "a_iskmeb"))
			txt_LINE = txt_LINE.Replace("@a_iskoran", NULA(t_1, I, "a_iskoran"))
			txt_LINE = txt_LINE.Replace("@a_ack2", NULA(t_1, I, "a_ack2"))
			txt_LINE = txt_LINE.Replace("@a_ack", NULA(t_1, I, "a_ack"))
			txt_LINE = txt_LINE.Replace("@a_barkod", NULA(t_1, I, "a_barkod"))
			txt_LINE = txt_LINE.Replace("@a_cuser", NULA(t_1, I, "a_cuser"))
			txt_LINE = txt_LINE.Replace("@a_cdate", NULA(t_1, I, "a_cdate"))
			txt_LINE = txt_LINE.Replace("@a_ctime", NULA(t_1, I, "a_ctime"))
			txt_LINE = txt_LINE.Replace("@a_muser", NULA(t_1, I, "a_muser"))
			txt_LINE = txt_LINE.Replace("@a_mdate", NULA(t_1, I, "a_mdate"))
			txt_LINE = txt_LINE.Replace("@a_mtime", NULA(t_1, I, "a_mtime"))
			txt_LINE = txt_LINE.Replace("@a_abakiye", NULA(t_1, I, "a_abakiye"))
			txt_LINE = txt_LINE.Replace("@a_bbakiye", NULA(t_1, I, "a_bbakiye"))
			txt_LINE = txt_LINE.Replace("@a_bakiyetur", NULA(t_1, I, "a_bakiyetur"))
			txt_LINE = txt_LINE.Replace("@a_bakiye", NULA(t_1, I, "a_bakiye"))
			txt_LINE = txt_LINE.Replace("@a_bloke", NULA(t_1, I, "a_bloke"))
			txt_LINE = txt_LINE.Replace("@a_grup1", NULA(t_1, I, "a_grup1"))
			txt_LINE = txt_LINE.Replace("@a_grup2", NULA(t_1, I, "a_grup2"))
			txt_LINE = txt_LINE.Replace("@a_grup3", NULA(t_1, I, "a_grup3"))
			txt_LINE = txt_LINE.Replace("@a_issicno", NULA(t_1, I, "a_issicno"))
			txt_LINE = txt_LINE.Replace("@a_issicaltar", NULA(t_1, I, "a_issicaltar"))
			txt_LINE = txt_LINE.Replace("@a_hpidsat", NULA(t_1, I, "a_hpidsat"))
			txt_LINE = txt_LINE.Replace("@a_hpid", NULA(t_1, I, "a_hpid"))
			txt_LINE = txt_LINE.Replace("@a_vguna", NULA(t_1, I, "a_vguna"))
			txt_LINE = txt_LINE.Replace("@a_vguns", NULA(t_1, I, "a_vguns"))
			txt_LINE = txt_LINE.Replace("@a_puan", NULA(t_1, I, "a_puan"))
			txt_LINE = txt_LINE.Replace("@a_fistel1", NULA(t_1, I, "a_fistel1"))
			txt_LINE = txt_LINE.Replace("@a_fistel2", NULA(t_1, I, "a_fistel2"))
			txt_LINE = txt_LINE.Replace("@a_perid", NULA(t_1, I, "a_perid"))
			txt_LINE = txt_LINE.Replace("@a_dborcvadetar", NULA(t_1, I, "a_dborcvadetar"))
			txt_LINE = txt_LINE.Replace("@a_dborc", NULA(t_1, I, "a_dborc"))
			txt_LINE = txt_LINE.Replace("@a_dalacakvadetar", NULA(t_1, I, "a_dalacakvadetar"))
			txt_LINE = txt_LINE.Replace("@a_dalacak", NULA(t_1, I, "a_dalacak"))
			txt_LINE = txt_LINE.Replace("@a_seviye", NULA(t_1, I, "a_seviye"))
			txt_LINE = txt_LINE.Replace("@a_sevnot", NULA(t_1, I, "a_sevnot"))
			txt_LINE = txt_LINE.Replace("@a_ayvadeor", NULA(t_1, I, "a_ayvadeor"))
			txt_LINE = txt_LINE.Replace("@a_akpas", NULA(t_1, I, "a_akpas"))
			txt_LINE = txt_LINE.Replace("@a_kef1_tck", NULA(t_1, I, "a_kef1_tck"))
			txt_LINE = txt_LINE.Replace("@a_kef1_adi", NULA(t_1, I, "a_kef1_adi"))
			txt_LINE = txt_LINE.Replace("@a_kef1_tlf", NULA(t_1, I, "a_kef1_tlf"))
			txt_LINE = txt_LINE.Replace("@a_kef1_gsm", NULA(t_1, I, "a_kef1_gsm"))
			txt_LINE = txt_LINE.Replace("@a_kef1_adr1", NULA(t_1, I, "a_kef1_adr1"))
			txt_LINE = txt_LINE.Replace("@a_kef1_adr2", NULA(t_1, I, "a_kef1_adr2"))
			txt_LINE = txt_LINE.Replace("@a_kef1_adr3", NULA(t_1, I, "a_kef1_adr3"))
			txt_LINE = txt_LINE.Replace("@a_kef1_baba", NULA(t_1, I, "a_kef1_baba"))
			txt_LINE = txt_LINE.Replace("@a_kef1_ana", NULA(t_1, I, "a_kef1_ana"))
			txt_LINE = txt_LINE.Replace("@a_kef1_dyer", NULA(t_1, I, "a_kef1_dyer"))
			txt_LINE = txt_LINE.Replace("@a_kef1_dtar", NULA(t_1, I, "a_kef1_dtar"))
			txt_LINE = txt_LINE.Replace("@a_kef2_tck", NULA(t_1, I, "a_kef2_tck"))
			txt_LINE = txt_LINE.Replace("@a_kef2_adi", NULA(t_1, I, "a_kef2_adi"))
			txt_LINE = txt_LINE.Replace("@a_kef2_tlf", NULA(t_1, I, "a_kef2_tlf"))
			txt_LINE = txt_LINE.Replace("@a_kef2_gsm", NULA(t_1, I, "a_kef2_gsm"))
			txt_LINE = txt_LINE.Replace("@a_kef2_adr1", NULA(t_1, I, "a_kef2_adr1"))
			txt_LINE = txt_LINE.Replace("@a_kef2_adr2", NULA(t_1, I, "a_kef2_adr2"))
			txt_LINE = txt_LINE.Replace("@a_kef2_adr3", NULA(t_1, I, "a_kef2_adr3"))
			txt_LINE = txt_LINE.Replace("@a_kef2_baba", NULA(t_1, I, "a_kef2_baba"))
			txt_LINE = txt_LINE.Replace("@a_kef2_ana", NULA(t_1, I, "a_kef2_ana"))
			txt_LINE = txt_LINE.Replace("@a_kef2_dyer", NULA(t_1, I, "a_kef2_dyer"))
			txt_LINE = txt_LINE.Replace("@a_kef2_dtar", NULA(t_1, I, "a_kef2_dtar"))
			txt_LINE = txt_LINE.Replace("@a_aonk", NULA(t_1, I, "a_aonk"))
			txt_LINE = txt_LINE.Replace("@a_aon", NULA(t_1, I, "a_aon"))
			txt_LINE = txt_LINE.Replace("@a_sonk", NULA(t_1, I, "a_sonk"))
			txt_LINE = txt_LINE.Replace("@a_son", NULA(t_1, I, "a_son"))
			txt_LINE = txt_LINE.Replace("@a_ogrup1", NULA(t_1, I, "a_ogrup1"))
			txt_LINE = txt_LINE.Replace("@a_ogrup2", NULA(t_1, I, "a_ogrup2"))
			txt_LINE = txt_LINE.Replace("@a_ogrup3", NULA(t_1, I, "a_ogrup3"))
			txt_LINE = txt_LINE.Replace("@a_ogrup4", NULA(t_1, I, "a_ogrup4"))
			txt_LINE = txt_LINE.Replace("@a_fpkod", NULA(t_1, I, "a_fpkod"))
			txt_LINE = txt_LINE.Replace("@a_fulke", NULA(t_1, I, "a_fulke"))
			txt_LINE = txt_LINE.Replace("@a_spkod", NULA(t_1, I, "a_spkod"))
			txt_LINE = txt_LINE.Replace("@a_sulke", NULA(t_1, I, "a_sulke"))
			txt_LINE = txt_LINE.Replace("@Et_Adres1", NULA(t_1, I, "Et_Adres1"))
			txt_LINE = txt_LINE.Replace("@Et_Adres2", NULA(t_1, I, "Et_Adres2"))
			txt_LINE = txt_LINE.Replace("@Et_Adres3", NULA(t_1, I, "Et_Adres3"))
			txt_LINE = txt_LINE.Replace("@Et_Sehir", NULA(t_1, I, "Et_Sehir"))
			txt_LINE = txt_LINE.Replace("@Et_Telefon", NULA(t_1, I, "Et_Telefon"))
			txt_LINE = txt_LINE.Replace("@Et_Fax", NULA(t_1, I, "Et_Fax"))
			' TURK runs on the whole filled line after all placeholders are replaced. Print
			' appends vbNewLine, so every label ends with a line break in addition to whatever the
			' template itself ends with.
			txt_LINE = TURK(txt_LINE, 0)
			Print(1, txt_LINE & vbNewLine)
		Next
		FileClose(1)
		' FileClose comes first so the batch file sees the complete out.txt. Shell starts the
		' batch file hidden and returns without waiting, so the closing message can appear while
		' printing is still running.
		Shell("yaz.bat out.txt", AppWinStyle.Hide)

		SORU("Bilgi", "Cari Adresleri yazdırılıyor. ", "T")

	End Sub

	''' <summary>
	''' For each selected grid row, reloads the account by a_id and copies its f-prefixed address
	''' lines, city, telephone and fax into the row's label columns. Only the grid changes; the
	''' values reach Adres_Etiket at the next save. Any exception silently ends the loop, leaving
	''' later selected rows unchanged.
	''' </summary>
	Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
		Dim t_1 As New DataTable
		Dim SQL As String
		Dim Satirim As Integer = 0
		Try
			For Satirim = 0 To TGrid1.DGV.Rows.Count - 1
				If TGrid1.DGV.Rows(Satirim).Selected = True Then
					SQL = "SELECT a_id, a_kod, a_adi, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fsehir, a_sadres1, a_sadres2, a_sadres3, a_stel, a_sfax, a_ssehir"
					SQL &= " FROM " & KUL.tfrm & "cari"
					SQL &= " WHERE (a_id = " & NULN(TGrid1.DGV, Satirim, "a_id") & ")"
					t_1 = SQL_TABLO(SQL, "T", False, False, False)
					TGrid1.DGV("a_fadres1", Satirim).Value = NULA(t_1, 0, "a_fadres1")
					TGrid1.DGV("a_fadres2", Satirim).Value = NULA(t_1, 0, "a_fadres2")
					TGrid1.DGV("a_fadres3", Satirim).Value = NULA(t_1, 0, "a_fadres3")
					TGrid1.DGV("a_fsehir", Satirim).Value = NULA(t_1, 0, "a_fsehir")
					TGrid1.DGV("a_telefon", Satirim).Value = NULA(t_1, 0, "a_ftel")
					TGrid1.DGV("a_fax", Satirim).Value = NULA(t_1, 0, "a_ffax")

				End If
			Next
		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Same as SimpleButton1, but copies the s-prefixed set (a_sadres1 to a_sadres3, a_ssehir,
	''' a_stel, a_sfax) into the same label columns. A row can thus switch between the account's two
	''' stored addresses before saving.
	''' </summary>
	Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
		Dim t_1 As New DataTable
		Dim SQL As String
		Dim Satirim As Integer = 0
		Try
			For Satirim = 0 To TGrid1.DGV.Rows.Count - 1
				If TGrid1.DGV.Rows(Satirim).Selected = True Then
					SQL = "SELECT a_id, a_kod, a_adi, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fsehir, a_sadres1, a_sadres2, a_sadres3, a_stel, a_sfax, a_ssehir"
					SQL &= " FROM " & KUL.tfrm & "cari"
					SQL &= " WHERE (a_id = " & NULN(TGrid1.DGV, Satirim, "a_id") & ")"
					t_1 = SQL_TABLO(SQL, "T", False, False, False)
					TGrid1.DGV("a_fadres1", Satirim).Value = NULA(t_1, 0, "a_sadres1")
					TGrid1.DGV("a_fadres2", Satirim).Value = NULA(t_1, 0, "a_sadres2")
					TGrid1.DGV("a_fadres3", Satirim).Value = NULA(t_1, 0, "a_sadres3")
					TGrid1.DGV("a_fsehir", Satirim).Value = NULA(t_1, 0, "a_ssehir")
					TGrid1.DGV("a_telefon", Satirim).Value = NULA(t_1, 0, "a_stel")
					TGrid1.DGV("a_fax", Satirim).Value = NULA(t_1, 0, "a_sfax")

				End If
			Next
		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Doubles every single quote so the value can sit inside a quoted SQL literal: D'Ali becomes
	''' D''Ali, which the database reads back as D'Ali.
	''' </summary>
	Private Function SqlMetin(ByVal Deger As String) As String
		Return Replace(Deger, "'", "''")
	End Function
End Class
