Imports eyaz.eyazdll4

Partial Module genel
    ''' <summary>
    ''' The scale label layouts for barcodes that start with 25 to 29 (parameters 044 to 049,
    ''' e.g. "XXYYYYYZZZZZC": X the prefix, Y the item code, Z the weight, C the check digit).
    ''' TERAZI_nn is the layout, or "" when the prefix is not a scale label; _BBAS/_BMIK and
    ''' _MBAS/_MMIK are the 1-based start and length of the code and of the weight; the weight is
    ''' in grams (_GRAD "GR") and _CARPAN turns it into the unit amount.
    ''' </summary>
    Public TERAZI_25 As String = "", TERAZI_25_BBAS As Integer, TERAZI_25_BMIK As Integer, TERAZI_25_MBAS As Integer, TERAZI_25_MMIK As Integer, TERAZI_25_GRAD As String = "", TERAZI_25_CARPAN As Double = 1000
    Public TERAZI_26 As String = "", TERAZI_26_BBAS As Integer, TERAZI_26_BMIK As Integer, TERAZI_26_MBAS As Integer, TERAZI_26_MMIK As Integer, TERAZI_26_GRAD As String = "", TERAZI_26_CARPAN As Double = 1000
    Public TERAZI_27 As String = "", TERAZI_27_BBAS As Integer, TERAZI_27_BMIK As Integer, TERAZI_27_MBAS As Integer, TERAZI_27_MMIK As Integer, TERAZI_27_GRAD As String = "", TERAZI_27_CARPAN As Double = 1000
    Public TERAZI_28 As String = "", TERAZI_28_BBAS As Integer, TERAZI_28_BMIK As Integer, TERAZI_28_MBAS As Integer, TERAZI_28_MMIK As Integer, TERAZI_28_GRAD As String = "", TERAZI_28_CARPAN As Double = 1000
    Public TERAZI_29 As String = "", TERAZI_29_BBAS As Integer, TERAZI_29_BMIK As Integer, TERAZI_29_MBAS As Integer, TERAZI_29_MMIK As Integer, TERAZI_29_GRAD As String = "", TERAZI_29_CARPAN As Double = 1000

    ''' <summary>Reads the five scale layouts from the parameters; Ana calls it when it opens.</summary>
    Public Sub BARKOD_TURLERI()
        Terazi_Oku(Parametre(-1, "044"), TERAZI_25, TERAZI_25_BBAS, TERAZI_25_BMIK, TERAZI_25_MBAS, TERAZI_25_MMIK, TERAZI_25_GRAD)
        Terazi_Oku(Parametre(-1, "045"), TERAZI_26, TERAZI_26_BBAS, TERAZI_26_BMIK, TERAZI_26_MBAS, TERAZI_26_MMIK, TERAZI_26_GRAD)
        Terazi_Oku(Parametre(-1, "046"), TERAZI_27, TERAZI_27_BBAS, TERAZI_27_BMIK, TERAZI_27_MBAS, TERAZI_27_MMIK, TERAZI_27_GRAD)
        Terazi_Oku(Parametre(-1, "047"), TERAZI_28, TERAZI_28_BBAS, TERAZI_28_BMIK, TERAZI_28_MBAS, TERAZI_28_MMIK, TERAZI_28_GRAD)
        Terazi_Oku(Parametre(-1, "049"), TERAZI_29, TERAZI_29_BBAS, TERAZI_29_BMIK, TERAZI_29_MBAS, TERAZI_29_MMIK, TERAZI_29_GRAD)
    End Sub

    ''' <summary>A layout without both a Y and a Z part is no scale label: it is kept as "".</summary>
    Private Sub Terazi_Oku(ByVal Duzen As String, ByRef Terazi As String, ByRef BBAS As Integer, ByRef BMIK As Integer,
                           ByRef MBAS As Integer, ByRef MMIK As Integer, ByRef GRAD As String)
        Duzen = Trim(UCase(Duzen))
        BBAS = InStr(Duzen, "Y") : BMIK = Len(Duzen) - Len(Replace(Duzen, "Y", ""))
        MBAS = InStr(Duzen, "Z") : MMIK = Len(Duzen) - Len(Replace(Duzen, "Z", ""))
        If BBAS = 0 Or MBAS = 0 Then
            Terazi = "" : GRAD = ""
        Else
            Terazi = Duzen : GRAD = "GR"
        End If
    End Sub
End Module
