' Carries customer-account balances from one set of tables into another at a cutoff date. The
' source is read through EBAG with the EF/EFd prefixes, and the target is written through YBAG
' with the YF/YFd prefixes. Cari_Devir_Fisi clears the target balance columns and nets each source
' account's type-24 and type-23 movements dated before Dev_Tar. It hands each net amount to
' CARI_ISLEM, which replaces that account's opening rows in the target nakitgc and adjusts the
' balance through BG.cari_guncelle, and then copies type-23/24 rows dated on or after Dev_Tar into
' the target unchanged. CARI_ISLEM_DEVIR_GUNCELLE follows the same delete-then-reinsert pattern
' but adds to the existing opening amounts, and the public fields must be set before any of these
' methods run.
Imports eyaz
Imports Bilgi_D = GALBEREX.transfer.Bilgi_Deger
Imports eyaz.eyazdll4

Partial Public Class A_DEVIR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Table-name prefix for the cari table read through EBAG; only Cari_Devir_Fisi uses it.
    ''' </summary>
    Public EF As String
    ''' <summary>
    ''' Table-name prefix for the cari table on the target connection YBAG; it is also passed to
    ''' every BG.cari_guncelle call.
    ''' </summary>
    Public YF As String
    ''' <summary>
    ''' Connection argument for every source read; only Cari_Devir_Fisi uses it.
    ''' </summary>
    Public EBAG As String
    ''' <summary>
    ''' Connection argument for every target read and write in all three methods.
    ''' </summary>
    Public YBAG As String
    ''' <summary>
    ''' Prefix for the source nakitgc table, used both for the sums before the cutoff and for the
    ''' copy after it.
    ''' </summary>
    Public EFd As String
    ''' <summary>
    ''' Prefix for the target nakitgc table; its column list also decides which columns the copy
    ''' selects.
    ''' </summary>
    Public YFd As String
    ''' <summary>
    ''' Cutoff date string as passed to TTAR.TR2UK; movements before it are netted into opening
    ''' balances and those on or after it are copied as they are.
    ''' </summary>
    Public Dev_Tar As String

    ''' <summary>
    ''' Replaces an account's opening rows with the given amounts. It first removes any existing
    ''' type-24 and type-23 rows keyed by the negated account id and reverses their effect with B-
    ''' and A-. It then inserts a new row for each nonzero amount and applies B+ or A+. Because
    ''' removal comes first, a second run for the same account leaves one row per type rather than
    ''' doubling the balance. Passing 0 for both amounts only clears the old rows.
    ''' </summary>
    Sub CARI_ISLEM(ByVal CARI As Long, ByVal Borc As Double, ByVal Alacak As Double)
        Dim SORGU As String = ""
        Dim TABLO As New DataTable
        Dim IDd As Long

        ' Opening rows use the negated account id as a_id and a_yerid. For CARI 57 they are stored
        ' with a_id -57 and a_cari_id 57, and the select, delete and insert below all address that
        ' pair.
        IDd = CARI * -1

        SORGU = ""
        SORGU = "SELECT a_tur, a_id, a_cari_id, a_mebla"
        SORGU &= " FROM " & YFd & "nakitgc"
        SORGU &= " WHERE (a_tur = " & 24 & ")"
        SORGU &= " AND (a_id = " & IDd & ")"
        SORGU &= " AND (a_cari_id = " & CARI & ")"
        TABLO = SQL_TABLO(YBAG, SORGU, "t", False, False, False)
        Dim CaDevirMebla As Double

        ' The old borc amount is read before the row is deleted so the same figure can be taken
        ' back out of the balance with B-.
        CaDevirMebla = NULD(TABLO, 0, "a_mebla")

        SORGU = ""
        SORGU = "DELETE FROM " & YFd & "nakitgc"
        SORGU &= " WHERE "
        SORGU &= " (a_tur = " & 24 & ")"
        SORGU &= " AND (a_id = " & IDd & ")"
        SORGU &= " AND (a_cari_id = " & CARI & ")"
        SQL_KOS(YBAG, SORGU, False)
        ' The reversal runs whether or not a row was found, using whatever amount NULD returned
        ' for row 0.
        BG.cari_guncelle(YBAG, YF, CARI, CaDevirMebla, "B-")

        SORGU = ""
        SORGU = "SELECT a_tur, a_id, a_cari_id, a_mebla"
        SORGU &= " FROM " & YFd & "nakitgc"
        SORGU &= " WHERE (a_tur = " & 23 & ")"
        SORGU &= " AND (a_id = " & IDd & ")"
        SORGU &= " AND (a_cari_id = " & CARI & ")"
        TABLO = SQL_TABLO(YBAG, SORGU, "t", False, False, False)
        ' Same read, delete and A- reversal for the alacak (type 23) row, reusing CaDevirMebla.
        CaDevirMebla = NULD(TABLO, 0, "a_mebla")

        SORGU = ""
        SORGU = "DELETE FROM " & YFd & "nakitgc"
        SORGU &= " WHERE "
        SORGU &= " (a_tur = " & 23 & ")"
        SORGU &= " AND (a_id = " & IDd & ")"
        SORGU &= " AND (a_cari_id = " & CARI & ")"
        SQL_KOS(YBAG, SORGU, False)
        BG.cari_guncelle(YBAG, YF, CARI, CaDevirMebla, "A-")

        ' Type 24 carries the borc side with a_gc 'G'. Both dates come from KUL.btar, and the user
        ' and timestamp columns come from KUL.KOD with quotes doubled and from the current clock.
        If Not Borc = 0 Then
            SORGU = ""
            SORGU = "INSERT INTO " & YFd & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_vtarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            SORGU &= " SELECT "
            SORGU &= " " & 24 & " AS a_tur, "
            SORGU &= " " & IDd & " AS a_id, "
            SORGU &= " " & "'" & "G" & "'" & " AS a_gc, "
            SORGU &= " " & CARI & " AS a_cari_id, "
            SORGU &= " " & "'" & "C-DEVİR001" & "'" & " AS a_islemno, "
            SORGU &= " " & "'" & "C-DEVİR001" & "'" & " AS a_belgeno, "
            SORGU &= "  " & 0 & "  AS a_ref_id, "
            SORGU &= " " & "N'" & TTAR.TR2UK(KUL.btar).ToString & "'" & " AS a_tarih, "
            SORGU &= " " & "N'" & TTAR.TR2UK(KUL.btar).ToString & "'" & " AS a_vtarih, "
            SORGU &= " " & "'" & "Cari Devir İşlemi (Borç) " & "'" & " AS a_ack, "
            SORGU &= " " & Borc & " AS a_mebla, "
            SORGU &= " " & "'" & "CARI-DEVİR" & "'" & " AS a_yer, "
            SORGU &= " " & 24 & " AS a_yertur, "
            SORGU &= " " & IDd & " AS a_yerid, "
            SORGU &= " " & "N'" & Replace(KUL.KOD, "'", "''") & "'" & " AS a_cuser, "
            SORGU &= " " & "N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "'" & " AS a_cdate, "
            SORGU &= " " & "N'" & Date.Now.ToShortTimeString & "'" & " AS a_ctime, "
            SORGU &= " " & "N'" & Replace(KUL.KOD, "'", "''") & "'" & " AS a_muser, "
            SORGU &= " " & "N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "'" & " AS a_mdate, "
            SORGU &= " " & "N'" & Date.Now.ToShortTimeString & "'" & " AS a_mtime"

            ' The balance is raised and a_dborc recorded only when the insert reports success, so
            ' the balance never counts a row that was not written.
            If SQL_KOS(YBAG, SORGU, False) Then
                BG.cari_guncelle(YBAG, YF, CARI, Borc, "B+")
                'BORÇ MİKTARI BORÇ HANESİNE İŞLEME
                SORGU = ""
                ' a_dborc is overwritten, not added to, so it holds only the latest opening borc
                ' amount.
                SORGU = "Update " & YF & "cari"
                SORGU &= " SET a_dborc = " & Borc & " "
                SORGU &= " Where a_id = " & CARI
                SQL_KOS(YBAG, SORGU, False)
            End If
        End If
        ' Alacak mirror of the block above: type 23, a_gc 'C', then A+ and a_dalacak.
        If Not Alacak = 0 Then
            SORGU = ""
            SORGU = "INSERT INTO " & YFd & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_vtarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            SORGU &= " SELECT "
            SORGU &= " " & 23 & " AS a_tur, "
            SORGU &= " " & IDd & " AS a_id, "
            SORGU &= " " & "'" & "C" & "'" & " AS a_gc, "
            SORGU &= " " & CARI & " AS a_cari_id, "
            SORGU &= " " & "'" & "C-DEVİR001" & "'" & " AS a_islemno, "
            SORGU &= " " & "'" & "C-DEVİR001" & "'" & " AS a_belgeno, "
            SORGU &= "  " & 0 & "  AS a_ref_id, "
            SORGU &= " " & "N'" & TTAR.TR2UK(KUL.btar).ToString & "'" & " AS a_tarih, "
            SORGU &= " " & "N'" & TTAR.TR2UK(KUL.btar).ToString & "'" & " AS a_vtarih, "
            SORGU &= " " & "'" & "Cari Devir İşlemi (Alacak) " & "'" & " AS a_ack, "
            SORGU &= " " & Alacak & " AS a_mebla, "
            SORGU &= " " & "'" & "CARI-DEVİR" & "'" & " AS a_yer, "
            SORGU &= " " & 23 & " AS a_yertur, "
            SORGU &= " " & IDd & " AS a_yerid, "
            SORGU &= " " & "N'" & Replace(KUL.KOD, "'", "''") & "'" & " AS a_cuser, "
            SORGU &= " " & "N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "'" & " AS a_cdate, "
            SORGU &= " " & "N'" & Date.Now.ToShortTimeString & "'" & " AS a_ctime, "
            SORGU &= " " & "N'" & Replace(KUL.KOD, "'", "''") & "'" & " AS a_muser, "
            SORGU &= " " & "N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "'" & " AS a_mdate, "
            SORGU &= " " & "N'" & Date.Now.ToShortTimeString & "'" & " AS a_mtime"

            If SQL_KOS(YBAG, SORGU, False) Then
                BG.cari_guncelle(YBAG, YF, CARI, Alacak, "A+")
                'ALACAK MİKTARI ALACAK HANESİNE İŞLEME
                SORGU = ""
                SORGU = "Update " & YF & "cari"
                SORGU &= " SET a_dalacak = " & Alacak & " "
                SORGU &= " Where a_id = " & CARI
                SQL_KOS(YBAG, SORGU, False)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Adds to an account's opening amounts instead of replacing them. Existing type-24 and type-23
    ''' amounts are read, their rows removed and reversed, and then their sums with Borc and Alacak
    ''' are reinserted and applied. Example: an old borc row of 100 with Borc 30 is reversed with B-
    ''' 100 and reinserted as 130 with B+ 130, and a_dborc becomes 130. Unlike CARI_ISLEM, the
    ''' inserted rows do not set a_vtarih.
    ''' </summary>
    Sub CARI_ISLEM_DEVIR_GUNCELLE(ByVal CARI As Long, ByVal Borc As Double, ByVal Alacak As Double)
        Dim SORGU As String = ""
        Dim TABLO As New DataTable
        Dim IDd As Long

        IDd = CARI * -1


        SORGU = ""
        SORGU = "SELECT a_tur, a_id, a_cari_id, a_mebla"
        SORGU &= " FROM " & YFd & "nakitgc"
        SORGU &= " WHERE (a_tur = " & 24 & ")"
        SORGU &= " AND (a_id = " & IDd & ")"
        SORGU &= " AND (a_cari_id = " & CARI & ")"
        TABLO = SQL_TABLO(YBAG, SORGU, "t", False, False, False)
        Dim CaDevirMebla As Double

        CaDevirMebla = NULD(TABLO, 0, "a_mebla")

        SORGU = ""
        SORGU = "DELETE FROM " & YFd & "nakitgc"
        SORGU &= " WHERE "
        SORGU &= " (a_tur = " & 24 & ")"
        SORGU &= " AND (a_id = " & IDd & ")"
        SORGU &= " AND (a_cari_id = " & CARI & ")"
        SQL_KOS(YBAG, SORGU, False)
        BG.cari_guncelle(YBAG, YF, CARI, CaDevirMebla, "B-")

        SORGU = ""
        SORGU = "SELECT a_tur, a_id, a_cari_id, a_mebla"
        SORGU &= " FROM " & YFd & "nakitgc"
        SORGU &= " WHERE (a_tur = " & 23 & ")"
        SORGU &= " AND (a_id = " & IDd & ")"
        SORGU &= " AND (a_cari_id = " & CARI & ")"
        TABLO = SQL_TABLO(YBAG, SORGU, "t", False, False, False)
        ' Kept apart from CaDevirMebla because both old amounts are still needed after both
        ' deletions.
        Dim CaDevirMeblaA As Double
        CaDevirMeblaA = NULD(TABLO, 0, "a_mebla")

        SORGU = ""
        SORGU = "DELETE FROM " & YFd & "nakitgc"
        SORGU &= " WHERE "
        SORGU &= " (a_tur = " & 23 & ")"
        SORGU &= " AND (a_id = " & IDd & ")"
        SORGU &= " AND (a_cari_id = " & CARI & ")"
        SQL_KOS(YBAG, SORGU, False)
        BG.cari_guncelle(YBAG, YF, CARI, CaDevirMeblaA, "A-")
        ' Negative arguments lower the opening amount. If a sum reaches exactly 0, no row is
        ' written and a_dborc or a_dalacak keeps its previous value.
        CaDevirMebla += Borc
        CaDevirMeblaA += Alacak
        If Not CaDevirMebla = 0 Then
            SORGU = ""
            SORGU = "INSERT INTO " & YFd & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            SORGU &= " SELECT "
            SORGU &= " " & 24 & " AS a_tur, "
            SORGU &= " " & IDd & " AS a_id, "
            SORGU &= " " & "'" & "G" & "'" & " AS a_gc, "
            SORGU &= " " & CARI & " AS a_cari_id, "
            SORGU &= " " & "'" & "C-DEVİR001" & "'" & " AS a_islemno, "
            SORGU &= " " & "'" & "C-DEVİR001" & "'" & " AS a_belgeno, "
            SORGU &= "  " & 0 & "  AS a_ref_id, "
            SORGU &= " " & "N'" & TTAR.TR2UK(KUL.btar).ToString & "'" & " AS a_tarih, "
            SORGU &= " " & "'" & "Cari Devir İşlemi (Borç) " & "'" & " AS a_ack, "
            SORGU &= " " & CaDevirMebla & " AS a_mebla, "
            SORGU &= " " & "'" & "CARI-DEVİR" & "'" & " AS a_yer, "
            SORGU &= " " & 24 & " AS a_yertur, "
            SORGU &= " " & IDd & " AS a_yerid, "
            SORGU &= " " & "N'" & Replace(KUL.KOD, "'", "''") & "'" & " AS a_cuser, "
            SORGU &= " " & "N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "'" & " AS a_cdate, "
            SORGU &= " " & "N'" & Date.Now.ToShortTimeString & "'" & " AS a_ctime, "
            SORGU &= " " & "N'" & Replace(KUL.KOD, "'", "''") & "'" & " AS a_muser, "
            SORGU &= " " & "N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "'" & " AS a_mdate, "
            SORGU &= " " & "N'" & Date.Now.ToShortTimeString & "'" & " AS a_mtime"

            If SQL_KOS(YBAG, SORGU, False) Then
                BG.cari_guncelle(YBAG, YF, CARI, CaDevirMebla, "B+")
                'BORÇ MİKTARI BORÇ HANESİNE İŞLEME
                SORGU = ""
                SORGU = "Update " & YF & "cari"
                SORGU &= " SET a_dborc = " & CaDevirMebla & " "
                SORGU &= " Where a_id = " & CARI
                SQL_KOS(YBAG, SORGU, False)
            End If
        End If

        If Not CaDevirMeblaA = 0 Then
            SORGU = ""
            SORGU = "INSERT INTO " & YFd & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            SORGU &= " SELECT "
            SORGU &= " " & 23 & " AS a_tur, "
            SORGU &= " " & IDd & " AS a_id, "
            SORGU &= " " & "'" & "C" & "'" & " AS a_gc, "
            SORGU &= " " & CARI & " AS a_cari_id, "
            SORGU &= " " & "'" & "C-DEVİR001" & "'" & " AS a_islemno, "
            SORGU &= " " & "'" & "C-DEVİR001" & "'" & " AS a_belgeno, "
            SORGU &= "  " & 0 & "  AS a_ref_id, "
            SORGU &= " " & "N'" & TTAR.TR2UK(KUL.btar).ToString & "'" & " AS a_tarih, "
            SORGU &= " " & "'" & "Cari Devir İşlemi (Alacak) " & "'" & " AS a_ack, "
            SORGU &= " " & CaDevirMeblaA & " AS a_mebla, "
            SORGU &= " " & "'" & "CARI-DEVİR" & "'" & " AS a_yer, "
            SORGU &= " " & 23 & " AS a_yertur, "
            SORGU &= " " & IDd & " AS a_yerid, "
            SORGU &= " " & "N'" & Replace(KUL.KOD, "'", "''") & "'" & " AS a_cuser, "
            SORGU &= " " & "N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "'" & " AS a_cdate, "
            SORGU &= " " & "N'" & Date.Now.ToShortTimeString & "'" & " AS a_ctime, "
            SORGU &= " " & "N'" & Replace(KUL.KOD, "'", "''") & "'" & " AS a_muser, "
            SORGU &= " " & "N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "'" & " AS a_mdate, "
            SORGU &= " " & "N'" & Date.Now.ToShortTimeString & "'" & " AS a_mtime"

            If SQL_KOS(YBAG, SORGU, False) Then
                BG.cari_guncelle(YBAG, YF, CARI, CaDevirMeblaA, "A+")
                'ALACAK MİKTARI ALACAK HANESİNE İŞLEME
                SORGU = ""
                SORGU = "Update " & YF & "cari"
                SORGU &= " SET a_dalacak = " & CaDevirMeblaA & " "
                SORGU &= " Where a_id = " & CARI
                SQL_KOS(YBAG, SORGU, False)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds opening balances in the target for every account in the source cari table, then
    ''' copies later cash movements. Balances are zeroed first so accounts with no net movement end
    ''' at zero. The netting reads only rows before Dev_Tar while the copy reads only rows on or
    ''' after it, so each type-23/24 movement goes either into a balance or into the copy, not both.
    ''' </summary>
    Sub Cari_Devir_Fisi()
        Dim SORGU As String = ""
        Dim TABLO As New DataTable
        Dim say As Long = 0
        Dim TABLOx As New DataTable
        Dim C_DEVIR_BORC_MEBLA As Double = 0
        Dim C_DEVIR_ALACAK_MEBLA As Double = 0
        Dim C_DEVIR_MEBLA As Double = 0

        SORGU = ""
        SORGU = "Update " & YF & "cari"
        ' No WHERE clause: every target account's balance and opening columns are reset before any
        ' amount is applied.
        SORGU &= " SET a_abakiye = 0, a_bbakiye = 0, a_bakiye = 0, a_bakiyetur = N'', a_dborc = 0 , a_dalacak = 0"
        SQL_KOS(YBAG, SORGU, False)

        SORGU = ""
        SORGU = "SELECT a_id, a_kod, a_adi"
        SORGU &= " FROM " & EF & "cari"
        SORGU &= " ORDER BY a_id"
        ' Accounts come from the source table, and their a_id is used unchanged as the account id
        ' on the target side.
        TABLO = SQL_TABLO(EBAG, SORGU, "v", False, False, False)
        For say = 0 To TABLO.Rows.Count - 1
            ' Progress shows the zero-based row index against the total, e.g. 0/250 for the first
            ' of 250 accounts.
            SetText2("Cari Devir 1/2 :" & say & "/" & TABLO.Rows.Count)
            C_DEVIR_BORC_MEBLA = 0
            C_DEVIR_ALACAK_MEBLA = 0
            C_DEVIR_MEBLA = 0

            SORGU = ""
            SORGU = "SELECT SUM(a_mebla) AS TOPLAM"
            SORGU &= " FROM " & EFd & "nakitgc"
            SORGU &= " WHERE (a_tur = " & 24 & ")"
            ' Only movements strictly before the cutoff count toward the opening balance.
            SORGU &= " AND (a_tarih < N'" & TTAR.TR2UK(Dev_Tar) & "')"
            SORGU &= " AND (a_cari_id = " & NULN(TABLO, say, "a_id") & ")"
            TABLOx = SQL_TABLO(EBAG, SORGU, "t", False, False, False)
            C_DEVIR_BORC_MEBLA = NULD(TABLOx, 0, "TOPLAM")

            SORGU = ""
            SORGU = "SELECT SUM(a_mebla) AS TOPLAM"
            SORGU &= " FROM " & EFd & "nakitgc"
            SORGU &= " WHERE (a_tur = " & 23 & ")"
            SORGU &= " AND (a_tarih < N'" & TTAR.TR2UK(Dev_Tar) & "')"
            SORGU &= " AND (a_cari_id = " & NULN(TABLO, say, "a_id") & ")"
            TABLOx = SQL_TABLO(EBAG, SORGU, "t", False, False, False)
            C_DEVIR_ALACAK_MEBLA = NULD(TABLOx, 0, "TOPLAM")

            ' Net borc minus alacak decides the side. Borc 500 and alacak 320 give 180, posted as
            ' borc. Borc 100 and alacak 250 give -150, negated and posted as 150 alacak. A net of
            ' exactly 0 calls nothing, so that account's existing opening rows in the target are
            ' left as they are.
            C_DEVIR_MEBLA = C_DEVIR_BORC_MEBLA - C_DEVIR_ALACAK_MEBLA

            If C_DEVIR_MEBLA > 0 Then
                CARI_ISLEM(NULN(TABLO, say, "a_id"), C_DEVIR_MEBLA, 0)
            End If

            If C_DEVIR_MEBLA < 0 Then
                C_DEVIR_MEBLA = C_DEVIR_MEBLA * -1
                CARI_ISLEM(NULN(TABLO, say, "a_id"), 0, C_DEVIR_MEBLA)
            End If
        Next

        'Eski Verileri İşleme {BU TARİHTEN SONRAKİ NAKİT GİRİŞ VE ÖDEMELERİ YENİ DÖNEME AKTARMA}
        Dim Alan_Adlari_Nakitgc As String = ""
        Dim Deger_Adlari_Nakitgc As String = ""
        Dim TABLO_NAKITGC As New DataTable
        Dim say1 As Integer = 0

        ' The column list comes from the target nakitgc and is used to select from the source, so
        ' both sides are expected to share these column names; the variable is rebuilt per row
        ' below.
        Alan_Adlari_Nakitgc = Alan_Adlari(YBAG, YFd & "nakitgc")
        SORGU = ""
        SORGU = "SELECT "
        SORGU &= " " & Alan_Adlari_Nakitgc
        SORGU &= " FROM " & EFd & "nakitgc"
        SORGU &= " WHERE  (a_tur = 23 OR a_tur = 24)"
        ' Rows on or after the cutoff are copied with all their original values, including a_id,
        ' rather than netted.
        SORGU &= " AND (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        TABLO_NAKITGC = SQL_TABLO(EBAG, SORGU, "VERI", False, False, False)

        For say = 0 To TABLO_NAKITGC.Rows.Count - 1
            SetText2("Cari Devir 2/2 :" & say & "/" & TABLO_NAKITGC.Rows.Count)

            ' One Bilgi_D per column, sized from the result's column count and created again for
            ' each row.
            Dim Veri(TABLO_NAKITGC.Columns.Count - 1) As Bilgi_D

            'KAYNAK TABLODAN ALANLARIN DEĞERLERİNİ BİLGİ DİZİSİNE AKTAR
            transfer.Temizle(Veri)
            ' Each entry records the column name, the .NET type name and the raw value, which
            ' transfer.Tip_Don later turns into the text for the values list.
            For say1 = 0 To TABLO_NAKITGC.Columns.Count - 1
                Veri(say1).S_1Adi = TABLO_NAKITGC.Columns.Item(say1).ColumnName
                Veri(say1).S_2Tip = TABLO_NAKITGC.Columns.Item(say1).DataType.Name
                Veri(say1).S_3Veri = NULA(TABLO_NAKITGC, say, TABLO_NAKITGC.Columns.Item(say1).ColumnName)
            Next

            ' Both lists start empty for every row; the first column is detected by the name list
            ' still being empty, so every later column gets a leading comma.
            Deger_Adlari_Nakitgc = ""
            Alan_Adlari_Nakitgc = ""

            For say1 = 0 To TABLO_NAKITGC.Columns.Count - 1
                'KAYNAK  ALANLARI YERLİ YERİNE YAZDIR
                If Alan_Adlari_Nakitgc = "" Then
                    Alan_Adlari_Nakitgc = Veri(say1).S_1Adi
                    Deger_Adlari_Nakitgc = transfer.Tip_Don(Veri(say1).S_3Veri, Veri(say1).S_2Tip)
                Else
                    Alan_Adlari_Nakitgc &= ", " & Veri(say1).S_1Adi
                    Deger_Adlari_Nakitgc &= ", " & transfer.Tip_Don(Veri(say1).S_3Veri, Veri(say1).S_2Tip)
                End If
            Next
            'YENİ TABLOYA AKTARIM SORGUSU
            SORGU = ""
            ' Produces INSERT INTO the target nakitgc with the column list and the values list in
            ' the same column order.
            SORGU = "INSERT INTO " & YFd & "nakitgc ( "
            SORGU &= " " & Alan_Adlari_Nakitgc
            SORGU &= " )"
            SORGU &= " Values ( "
            SORGU &= " " & Deger_Adlari_Nakitgc
            SORGU &= " )"

            ' Nothing is done with either result; the loop moves on to the next row.
            If SQL_KOS(YBAG, SORGU, False) Then

            End If
        Next


    End Sub

End Class
