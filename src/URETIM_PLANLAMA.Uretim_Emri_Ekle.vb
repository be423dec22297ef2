' Records a production order for a recipe: it first calls STOK_ISLE with the recipe, date,
' quantity and both depots, then takes the next entry number from TSAY.MAX_FIS_URETGC. It writes
' one row into the production entry table with that number, type 64 and direction "C", and returns
' the number, or 0 if SQL_KOS reports failure.
Imports eyaz.eyazdll4

Partial Public Class URETIM_PLANLAMA
    Inherits System.Windows.Forms.Form

    Public Function Uretim_Emri_Ekle(ByVal Recete_Id As Long, ByVal G_DEPO As Long, ByVal C_DEPO As Long, ByVal Tarih As String, ByVal Ack As String, ByVal Miktar As Double, ByVal Plan_Det_ID As Long) As Long
        Dim ARef_ID As Long = 0
        Dim AKasa_ID As Long = 0
        Dim ABanka_ID As Long = 0
        Dim UpID As Long
        Dim SQL As String = ""
        Dim dt As New DataTable
        Dim Atur As Long = 0
        ' The same value picks the numbering series and fills a_tur, so changing it moves both
        ' together.
        Atur = 64
        AKasa_ID = 0
        ABanka_ID = 0
        STOK_ISLE(Recete_Id, Tarih, Miktar, AKasa_ID, ABanka_ID, G_DEPO, C_DEPO)
        UpID = TSAY.MAX_FIS_URETGC(Atur, 1)
        SQL = ""
        ' INSERT with a SELECT of literals adds exactly one row; the select list must keep this
        ' column order.
        SQL = "INSERT INTO " & KUL.tper & "uretimgc ( a_tur, a_id, a_gc, a_cari_id, a_kasa_id, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack,"
        SQL &= "  a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_planid, a_onay, a_gdepo, a_cdepo )"

        SQL &= " SELECT "
        SQL &= " " & Atur & " AS a_tur, "
        SQL &= " " & UpID & " AS a_id, "
        SQL &= " N'" & "C" & "' AS a_gc, "
        SQL &= " " & Recete_Id & " AS a_cari_id, "
        SQL &= " " & AKasa_ID & " AS a_kasa_id, "
        SQL &= " " & ABanka_ID & " AS a_banka_id, "
        ' For UpID 57 both a_islemno and a_belgeno become 'UP-57'.
        SQL &= " N'UP-" & UpID & "' AS a_islemno, "
        SQL &= " N'UP-" & UpID & "' AS a_belgeno, "

        SQL &= "  " & Recete_Id & "  AS a_ref_id, "
        SQL &= " N'" & Replace(TTAR.TR2UK(Tarih).ToString, "'", "''") & "' AS a_tarih, "
        ' Doubling single quotes keeps the text inside its N'...' literal, so O'Neil is sent as
        ' O''Neil.
        SQL &= " N'" & Replace(Ack, "'", "''") & "' AS a_ack, "
        SQL &= " " & Miktar & " AS a_mebla, "
        SQL &= " 'URETIM' AS a_yer, "
        SQL &= " " & ARef_ID & " AS a_yerid, "
        SQL &= " N'" & KUL.KOD & "' AS a_cuser, "
        ' Creation and modification stamps get the same user, date and time, taken from the clock
        ' when the statement is built.
        SQL &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
        SQL &= " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "
        SQL &= " N'" & KUL.KOD & "' AS a_muser, "
        SQL &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
        SQL &= " N'" & Date.Now.ToShortTimeString & "' AS a_mtime, "
        SQL &= " " & Plan_Det_ID & " AS a_planid, "
        SQL &= " 1 AS a_onay, "
        SQL &= " " & G_DEPO & " AS a_gdepo, "
        SQL &= " " & C_DEPO & " AS a_cdepo "

        ' With no entry written there is no number to return.
        If SQL_KOS(SQL) = False Then Return 0
        Return UpID
    End Function
End Class
