' Writes a monthly KDV1 beyanname XML file for one company and month from three database rows
' fetched through eyaz.eyazdll4. KDV1_AY reads rows in a fixed order: the period row from the
' company's own tbl_<code>_kdvbeyan table, then the company row from tbl_firma, then the shared
' preparer row from tbl_muhbilgi. Each lookup must return a row before the next one runs. The
' document is built as text in Metin, parsed by XmlDocument.LoadXml and saved to a path made from
' company fields and the month. Rows flagged a_beyanyok "E" get only the genel section; all others
' also get an ozel section filled from numbered amount columns.
Imports System.Xml

''' <summary>
''' Holds no fields; the single method keeps all its state in locals, so each call starts with a
''' fresh XmlDocument and fresh tables.
''' </summary>
Public Class muh_xml
    ''' <summary>
    ''' sirket is the company code as digits, and its unpadded form is also the tbl_firma id. yil
    ''' and ay go into both the WHERE clause and the donem element. XMLVER becomes the kodVer
    ''' attribute and the schema file name. Nothing is returned; each branch that returns normally
    ''' ends with a SORU call, whether it wrote a file or not.
    ''' </summary>
    Public Sub KDV1_AY(ByVal sirket As String, ByVal yil As Integer, ByVal ay As Integer, ByVal XMLVER As String)
        ' Used only to parse the finished Metin text and write it to disk; the XML is never built
        ' node by node.
        Dim doc As New XmlDocument()
        Dim sirket1 As String
        ' Period row from tbl_<code>_kdvbeyan. The New DataTable here is replaced by the SQL_TABLO
        ' result, and only row 0 is read even if the query returns more rows.
        Dim SORGUTB As New DataTable
        ' Preparer row from tbl_muhbilgi, filled only after the company row is found; it feeds the
        ' duzenleyen section alone.
        Dim SORGUTBF As New DataTable
        ' Company row from tbl_firma; it supplies the file name parts, the mukellef section and
        ' the hsv section.
        Dim SORGUTBE As New DataTable
        sirket1 = sirket
        ' Left-pads the code with zeros to at least three characters for the table name. "7"
        ' becomes "007", so tbl_007_kdvbeyan is queried, while "1234" is used unchanged. The
        ' unpadded sirket is still what later goes into the tbl_firma query.
        If sirket.Length < 3 Then
            sirket1 = New String("0", 3 - sirket.Length) & sirket
        Else
            sirket1 = sirket
        End If
        ' The digit check runs on the original sirket, after the padded form is computed but
        ' before any query, so a code holding any non-digit never reaches a query. An empty code
        ' passes, because All over no characters is True, and by then sirket1 has become "000".
        If Not sirket.All(Function(ch) ch >= "0"c AndAlso ch <= "9"c) Then
            eyaz.eyazdll4.SORU("Uyarı", "Geçersiz firma kodu", "T")
            Exit Sub
        End If
        ' DOSYA_ISIM gets a value only once the company row is found, and it is read only after
        ' that point.
        Dim DOSYA_ISIM As String, SQL_METIN As String = ""
        ' Every SORGUTB column that the XML code below reads is in this list, including the ko and
        ' to rate columns, the kno code columns and the b amount columns. A new element that reads
        ' another column needs that column added here.
        SQL_METIN = "SELECT a_yil, a_tur, a_donem, a_a1, a_a2, a_a3, a_a4, a_a5, a_a6, a_a7, a_a8, a_a9, a_a10, a_a11, a_a12, a_a13, a_a14, a_a15, a_a16, a_a17, a_a18, "
        SQL_METIN += " a_a19, a_a20, a_a21, a_a22, a_a23, a_a24, a_a25, a_a26, a_a27, a_a28, a_a29, a_a30, a_a31, a_a32, a_a33, a_a34, a_a35, a_a36, a_a37, a_a38, "
        SQL_METIN += " a_a39, a_a40, a_a41, a_a42, a_a43, a_a44, a_a45, a_a46, a_a47, a_a48, a_a49, a_a50, a_a51, a_a52, a_a53, a_a54, a_a55, a_a56, a_a57, a_a58, "
        SQL_METIN += " a_a59, a_a60, a_a61, a_a62, a_a63, a_a64, a_a65, a_a66, a_a67, a_a68, a_a69, a_a70, a_a71, a_a72, a_a73, a_a74, a_a75, a_a76, a_a77, a_a78, "
        SQL_METIN += " a_a79, a_a80, a_a81, a_a82, a_a83, a_a84, a_a85, a_a86, a_a87, a_a88, a_a89, a_a90, a_a91, a_verda, a_ililca, a_a6ko, a_a8ko, a_a10ko, a_a12ko, "
        SQL_METIN += " a_a14ko, a_a14to, a_a16ko, a_a16to, a_a18ko, a_a18to, a_a20ko, a_a20to, a_a46kno, a_a46kdvkno, a_a48kno, a_a48kdvkno, a_a50kno, "
        SQL_METIN += " a_a50kdvkno, a_a52kno, a_a52kdvkno, a_a54kno, a_a54kdvkno, a_a58kno, a_a58kdvkno, a_a60kno, a_a60kdvkno, a_a62kno, a_a62kdvkno, "
        SQL_METIN += " a_a64kno, a_a64kdvkno, a_a66kno, a_a66kdvkno, a_a70kno, a_a70kdvkno, a_a72kno, a_a72kdvkno, a_a74kno, a_a74kdvkno, a_a76kno, "
        SQL_METIN += " a_a76kdvkno, a_a78kno, a_a78kdvkno, a_a84ko, a_a84b, a_a86ko, a_a86b, a_a88b, a_a88ko, a_beyanyok"
        ' The table name is built from the padded code, so each company has its own declaration
        ' table.
        SQL_METIN += " FROM tbl_" & sirket1 & "_kdvbeyan"
        ' yil and ay are Integers, so they go into the text as plain digits. The a_tur filter
        ' keeps only the monthly kind of row, which matches the aylik tip written into the donem
        ' element.
        SQL_METIN += " WHERE (a_yil = " & yil & ") AND (a_tur = N'Aylık') AND (a_donem = " & ay & ")"

        ' If no row exists for this year, month and monthly type, control goes to the final Else
        ' and no other query runs.
        SORGUTB = eyaz.eyazdll4.SQL_TABLO(SQL_METIN)
        If SORGUTB.Rows.Count > 0 Then
            ' XMLVER is checked only once the period exists. An empty value stops here because it
            ' forms both kodVer and the xsd file name; only emptiness is tested, so any other text
            ' is accepted as given.
            If XMLVER = "" Then
                eyaz.eyazdll4.SORU("Uyarı", "Xml Versiyonu Hatalı.  KDV1_3 vb. olmalı", "T")
            Else
                SQL_METIN = ""
                ' Reads the company master row. Of these columns, only the file name parts, the
                ' taxpayer fields and the hsv fields are used below.
                SQL_METIN = "SELECT a_id, a_kod, a_adi, a_yetkili, a_peryot, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_verno, a_eposta, a_soyadi, a_aadi, "
                SQL_METIN += " a_tckino, a_atel, a_tel, a_vertip, a_vervno, a_veradi, a_verimz, a_duzvno, a_duztckino, a_duzeposta, a_duzadi, a_duzimz, a_tip, a_ebynvn, "
                SQL_METIN += " a_versoyadi, a_vertckino, a_vereposta, a_veralan, a_vertelefon, a_xmlfile, a_vertsicil, a_tsicil"
                SQL_METIN += " FROM tbl_firma"
                ' Here the unpadded code is compared with a_id, so "7" matches a_id 7 even though
                ' the period table was tbl_007_kdvbeyan.
                SQL_METIN += " WHERE(a_id = " & sirket & ")"


                ' SQL_TABLO runs the text, and its result replaces the empty table created at the
                ' top.
                SORGUTBE = eyaz.eyazdll4.SQL_TABLO(SQL_METIN)
                ' Without a company row there is nothing to name the file or fill mukellef with,
                ' so control falls to the warning at the matching Else.
                If SORGUTBE.Rows.Count > 0 Then
                    ' The path is a_xmlfile, then a_ebynvn, "_", a_verno, "_KDV1_", the two
                    ' AY_ILKSONGUN_BUL results for (yil, ay) with selector 1 and then 2 joined by
                    ' "-", and finally ".xml". No separator is added after a_xmlfile, so that
                    ' field's stored value is the start of the path as is. The save handlers below
                    ' report any failure as the path not being found.
                    DOSYA_ISIM = eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_xmlfile") & eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_ebynvn") & "_" & eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_verno") & "_KDV1_" & eyaz.eyazdll4.TTAR.AY_ILKSONGUN_BUL(yil, ay, 1) & "-" & eyaz.eyazdll4.TTAR.AY_ILKSONGUN_BUL(yil, ay, 2) & ".xml"


                    SQL_METIN = ""
                    SQL_METIN = "SELECT a_id, a_verginosu, a_soyadi, a_adi, a_tckimlik, a_sicilno, a_eposta, a_alankod, a_telefon"
                    SQL_METIN += " FROM tbl_muhbilgi"
                    ' The fixed a_id of 1 means every company's file carries the same duzenleyen
                    ' data.
                    SQL_METIN += " WHERE(a_id = 1)"

                    SORGUTBF = eyaz.eyazdll4.SQL_TABLO(SQL_METIN)
                    ' A missing preparer row ends at the matching Else with a warning and no file.
                    If SORGUTBF.Rows.Count > 0 Then
                        ' Database text goes into Metin escaped (SecurityElement.Escape), so a name
                        ' holding & or < still adds up to well-formed XML for LoadXml.
                        Dim Metin As String = ""
                        ' XmlDocument.Save writes the file in the encoding named by this
                        ' declaration, so changing it changes the bytes on disk for non-ASCII
                        ' names.
                        Metin = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "ISO-8859-9" & Chr(34) & " ?>" & vbLf
                        ' XMLVER fills both attributes: "KDV1_3" yields kodVer="KDV1_3" and a
                        ' schema location of KDV1_3.xsd.
                        Metin += "<beyanname kodVer=" & Chr(34) & XMLVER & Chr(34) & " paraBirimi=" & Chr(34) & "TL" & Chr(34) & " xmlns:xsi=" & Chr(34) & "http://www.w3.org/2001/XMLSchema-instance" & Chr(34) & " xsi:noNamespaceSchemaLocation=" & Chr(34) & XMLVER & ".xsd" & Chr(34) & ">" & vbLf
                        ' The vbTab and vbLf pieces only lay out the text; the data is in the tags
                        ' and their contents. Elements appear in the file in exactly the order
                        ' they are appended here.
                        Metin += vbTab & "<genel>" & vbLf
                        Metin += vbTab & vbTab & "<idari>" & vbLf

                        ' vdKodu takes a_ebynvn, the same field that forms part of the file name.
                        Metin += vbTab & vbTab & vbTab & "<vdKodu>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_ebynvn")) & "</vdKodu>" & vbLf

                        Metin += vbTab & vbTab & vbTab & "<donem>" & vbLf
                        ' The period type is a constant; only yil and ay vary. They are written as
                        ' plain integers, so month 3 appears as 3, not 03.
                        Metin += vbTab & vbTab & vbTab & vbTab & "<tip>aylik</tip>" & vbLf
                        Metin += vbTab & vbTab & vbTab & vbTab & "<yil>" & yil & "</yil>" & vbLf
                        Metin += vbTab & vbTab & vbTab & vbTab & "<ay>" & ay & "</ay>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "</donem>" & vbLf

                        Metin += vbTab & vbTab & "</idari>" & vbLf

                        ' The mukellef block comes from the company row. Every text field is
                        ' escaped, and an empty value still produces an empty element, except for
                        ' eposta.
                        Metin += vbTab & vbTab & "<mukellef>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<vergiNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_verno")) & "</vergiNo>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<soyadi>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_soyadi")) & "</soyadi>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<adi>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_aadi")) & "</adi>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<tcKimlikNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_tckino")) & "</tcKimlikNo>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<ticSicilNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_tsicil")) & "</ticSicilNo>" & vbLf
                        ' eposta is left out entirely when a_eposta is empty, rather than written
                        ' as an empty element.
                        If eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_eposta") <> "" Then
                            Metin += vbTab & vbTab & vbTab & "<eposta>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_eposta")) & "</eposta>" & vbLf
                        End If
                        Metin += vbTab & vbTab & vbTab & "<alanKodu>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_atel")) & "</alanKodu>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<telNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_tel")) & "</telNo>" & vbLf
                        Metin += vbTab & vbTab & "</mukellef>" & vbLf


                        ' Escape also replaces double quotes, so a_vertip cannot end the quoted
                        ' sifat attribute early.
                        Metin += vbTab & vbTab & "<hsv sifat=" & Chr(34) & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_vertip")) & Chr(34) & ">" & vbLf
                        ' The hsv block mirrors mukellef but reads the ver-prefixed columns of the
                        ' same company row.
                        Metin += vbTab & vbTab & vbTab & "<vergiNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_vervno")) & "</vergiNo>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<soyadi>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_versoyadi")) & "</soyadi>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<adi>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_veradi")) & "</adi>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<tcKimlikNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_vertckino")) & "</tcKimlikNo>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<ticSicilNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_vertsicil")) & "</ticSicilNo>" & vbLf
                        ' The same rule as in mukellef applies: no eposta element at all when
                        ' a_vereposta is empty.
                        If eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_vereposta") <> "" Then
                            Metin += vbTab & vbTab & vbTab & "<eposta>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_vereposta")) & "</eposta>" & vbLf
                        End If
                        Metin += vbTab & vbTab & vbTab & "<alanKodu>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_veralan")) & "</alanKodu>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<telNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBE, 0, "a_vertelefon")) & "</telNo>" & vbLf
                        Metin += vbTab & vbTab & "</hsv>" & vbLf
                        ' duzenleyen comes from the tbl_muhbilgi row in SORGUTBF, not from the
                        ' company row.
                        Metin += vbTab & vbTab & "<duzenleyen>" & vbLf

                        Metin += vbTab & vbTab & vbTab & "<vergiNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBF, 0, "a_verginosu")) & "</vergiNo>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<soyadi>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBF, 0, "a_soyadi")) & "</soyadi>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<adi>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBF, 0, "a_adi")) & "</adi>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<tcKimlikNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBF, 0, "a_tckimlik")) & "</tcKimlikNo>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<ticSicilNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBF, 0, "a_sicilno")) & "</ticSicilNo>" & vbLf
                        ' Unlike the two blocks above, this eposta is always written, so an empty
                        ' a_eposta yields an empty eposta element.
                        Metin += vbTab & vbTab & vbTab & "<eposta>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBF, 0, "a_eposta")) & "</eposta>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<alanKodu>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBF, 0, "a_alankod")) & "</alanKodu>" & vbLf
                        Metin += vbTab & vbTab & vbTab & "<telNo>" & Security.SecurityElement.Escape(eyaz.eyazdll4.NULA(SORGUTBF, 0, "a_telefon")) & "</telNo>" & vbLf
                        ' The genel section closes here; what follows depends on the a_beyanyok
                        ' flag of the period row.
                        Metin += vbTab & vbTab & "</duzenleyen>" & vbLf & vbLf
                        Metin += vbTab & "</genel>" & vbLf
                        ' When a_beyanyok equals "E", the file holds genel plus an empty
                        ' beyanimYok element and no ozel section. The method finishes inside this
                        ' branch, so none of the amount columns are read. Any other value,
                        ' including empty, goes on to the full ozel section.
                        If eyaz.eyazdll4.NULA(SORGUTB, 0, "a_beyanyok") = "E" Then
                            ' beyanimYok is self-closing and is the only child after genel in this
                            ' short form.
                            Metin += vbTab & "<beyanimYok />" & vbLf
                            Metin += "</beyanname>" & vbLf

                            ' LoadXml sits outside the Try, so text that does not parse raises its
                            ' exception to the caller and no file is written.
                            doc.LoadXml(Metin)
                            Try
                                ' Every exception from Save, whatever its cause, gets the same
                                ' path-not-found message and an early exit. So the success message
                                ' below appears only after a completed save.
                                doc.Save(DOSYA_ISIM)
                            Catch exx As Exception
                                eyaz.eyazdll4.SORU("Dikkat!!!", "EBYN xml dosya yolu bulunamadı!!Lütfen Önce dosyaları Oluşturunuz!!!", "T")
                                Exit Sub
                            End Try
                            ' The success text is the path followed by a suffix that is passed
                            ' through Sozlukde_Bul with L_LISAN before it goes to SORU.
                            eyaz.eyazdll4.SORU("Dikkat", DOSYA_ISIM & eyaz.eyazdll4.Sozlukde_Bul(" adıyla oluşruldu.", eyaz.eyazdll4.L_LISAN), "T")
                            Exit Sub
                        End If

                        ' The ozel section is built from SORGUTB amounts read with NULD. Each
                        ' value becomes text through VB's & conversion, which follows the current
                        ' culture, and that text is what appears between the tags.
                        Metin += vbTab & "<ozel>" & vbLf
                        ' The tevkifatUygulanmayanlar wrapper is always written, even when every
                        ' entry inside it is skipped.
                        Metin += vbTab & vbTab & "<tevkifatUygulanmayanlar>" & vbLf
                        ' Column layout for this group is base in a_aN, rate in a_aNko and tax in
                        ' a_aN+1, for N of 6, 8, 10 and 12. The outer test skips all four checks
                        ' when the bases sum to zero, which also happens with opposite signs such
                        ' as 100 and -100. Example: a_a6 = 1000 with the rest zero gives one entry
                        ' with matrah 1000, oran from a_a6ko and vergi from a_a7.
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a6") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a8") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a10") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a12") <> 0 Then
                            ' Each entry is emitted only when its own base is nonzero.
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a6") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<tevkifatUygulanmayan>" & vbLf
                                ' matrah, oran and vergi come from three separate columns; the tax
                                ' is not computed from base and rate here.
                                Metin += vbTab & vbTab & vbTab & vbTab & "<matrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a6") & "</matrah>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<oran>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a6ko") & "</oran>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a7") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</tevkifatUygulanmayan>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a8") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<tevkifatUygulanmayan>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<matrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a8") & "</matrah>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<oran>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a8ko") & "</oran>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a9") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</tevkifatUygulanmayan>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a10") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<tevkifatUygulanmayan>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<matrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a10") & "</matrah>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<oran>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a10ko") & "</oran>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a11") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</tevkifatUygulanmayan>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a12") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<tevkifatUygulanmayan>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<matrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a12") & "</matrah>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<oran>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a12ko") & "</oran>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a13") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</tevkifatUygulanmayan>" & vbLf
                            End If
                        End If
                        Metin += vbTab & vbTab & "</tevkifatUygulanmayanlar>" & vbLf
                        ' Arithmetic + binds tighter than &, so the four taxes are added before
                        ' being joined. For example, a_a7 = 180 and a_a9 = 80 give
                        ' "<vergiToplami>260 </vergiToplami> ", and the space before the closing
                        ' tag becomes part of the element text. The total is written even when the
                        ' group above is empty.
                        Metin += vbTab & vbTab & "<vergiToplami>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a7") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a9") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a11") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a13") & " </vergiToplami> "
                        ' This group is keyed on the tax columns a_a15, a_a17, a_a19 and a_a21,
                        ' not on the bases, so an entry whose tax is zero is left out even if its
                        ' base is set. Layout is base a_aN, rate a_aNko, withholding rate a_aNto
                        ' and tax a_aN+1, for N of 14, 16, 18 and 20. When all four taxes sum to
                        ' zero, both the wrapper and kismiVergiToplami are omitted.
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a15") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a17") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a19") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a21") <> 0 Then
                            Metin += vbTab & vbTab & "<kismiTevkifatUygulananlar>" & vbLf
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a15") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<kismiTevkifatUygulanan>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<matrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a14") & "</matrah>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<oran>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a14ko") & "</oran>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<tevkifatOrani>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a14to") & "</tevkifatOrani>" & vbLf
                                ' vergi is the stored a_a15 itself, the same column that decided
                                ' whether this entry is written.
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a15") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</kismiTevkifatUygulanan>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a17") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<kismiTevkifatUygulanan>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<matrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a16") & "</matrah>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<oran>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a16ko") & "</oran>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<tevkifatOrani>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a16to") & "</tevkifatOrani>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a17") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</kismiTevkifatUygulanan>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a19") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<kismiTevkifatUygulanan>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<matrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a18") & "</matrah>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<oran>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a18ko") & "</oran>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<tevkifatOrani>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a18to") & "</tevkifatOrani>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a19") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</kismiTevkifatUygulanan>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a21") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<kismiTevkifatUygulanan>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<matrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a20") & "</matrah>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<oran>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a20ko") & "</oran>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<tevkifatOrani>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a20to") & "</tevkifatOrani>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a21") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</kismiTevkifatUygulanan>" & vbLf
                            End If
                            Metin += vbTab & vbTab & "</kismiTevkifatUygulananlar>" & vbLf
                            ' This uses the same + before & order as vergiToplami: taxes of 50 and
                            ' 25 give 75 here.
                            Metin += vbTab & vbTab & "<kismiVergiToplami>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a15") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a17") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a19") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a21") & " </kismiVergiToplami> "
                        End If
                        ' Keyed on the taxes a_a23, a_a25 and a_a27. Each entry pairs base a_aN
                        ' with tax a_aN+1 and carries an islemTuru literal fixed in the code. The
                        ' whole block, including digerVergiToplami, is skipped when the taxes sum
                        ' to zero.
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a23") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a25") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a27") <> 0 Then
                            Metin += vbTab & vbTab & "<digerIslemler>" & vbLf
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a23") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<digerIslem>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>501</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<matrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a22") & "</matrah>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a23") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</digerIslem>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a25") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<digerIslem>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>502</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<matrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a24") & "</matrah>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a25") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</digerIslem>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a27") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<digerIslem>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>550</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<matrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a26") & "</matrah>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a27") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</digerIslem>" & vbLf
                            End If
                            Metin += vbTab & vbTab & "</digerIslemler>" & vbLf
                            ' Recomputed from the three taxes with + before &, so taxes of 10, 20
                            ' and 30 give 60.
                            Metin += vbTab & vbTab & "<digerVergiToplami>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a23") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a25") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a27") & " </digerVergiToplami> "
                        End If
                        ' toplamMatrah, hesaplananKDV and toplamKDV are always written, zero
                        ' included, while ilaveEdilecekKDV appears only when a_a30 is nonzero.
                        Metin += vbTab & vbTab & "<toplamMatrah>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a28") & " </toplamMatrah> "
                        Metin += vbTab & vbTab & "<hesaplananKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a29") & " </hesaplananKDV> "
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a30") <> 0 Then Metin += vbTab & vbTab & "<ilaveEdilecekKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a30") & " </ilaveEdilecekKDV> "
                        Metin += vbTab & vbTab & "<toplamKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a31") & " </toplamKDV> "
                        ' The indirimler block is keyed on the stored total a_a37, not on the
                        ' entries. If a_a37 is nonzero but a_a32 to a_a36 are all zero, an empty
                        ' indirimler wrapper is written. Each entry's indirimTuru is a literal
                        ' tied to its column, from a_a32 through a_a36.
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a37") <> 0 Then
                            Metin += vbTab & vbTab & "<indirimler>" & vbLf

                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a32") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<indirim>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<indirimTuru>101</indirimTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a32") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</indirim>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a33") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<indirim>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<indirimTuru>102</indirimTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a33") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</indirim>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a34") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<indirim>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<indirimTuru>103</indirimTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a34") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</indirim>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a35") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<indirim>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<indirimTuru>104</indirimTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a35") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</indirim>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a36") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<indirim>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<indirimTuru>105</indirimTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<vergi>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a36") & "</vergi>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</indirim>" & vbLf
                            End If

                            Metin += vbTab & vbTab & "</indirimler>" & vbLf
                            ' indirimlerToplami is the stored a_a37 value, not a sum of the
                            ' entries written above.
                            Metin += vbTab & vbTab & "<indirimlerToplami>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a37") & " </indirimlerToplami> "
                        End If
                        ' Keyed on the calculated-KDV columns a_a84, a_a86 and a_a88. Each entry
                        ' reads the delivery price from a_aNb, the rate from a_aNko and the
                        ' calculated KDV from a_aN. tecilEdilebilirKDV from a_a89 appears only
                        ' when this block does.
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a84") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a86") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a88") <> 0 Then
                            Metin += vbTab & vbTab & "<ihracKaydiylaTeslimler>" & vbLf
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a84") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<ihracKaydiylaTeslim>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimBedeli>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a84b") & "</teslimBedeli>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<oran>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a84ko") & "</oran>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<hesaplananKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a84") & "</hesaplananKDV>" & vbLf
                                ' The first entry's yuklenilenKDV comes from a_a85, the column
                                ' right after its calculated KDV.
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a85") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</ihracKaydiylaTeslim>" & vbLf
                            End If

                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a86") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<ihracKaydiylaTeslim>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimBedeli>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a86b") & "</teslimBedeli>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<oran>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a86ko") & "</oran>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<hesaplananKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a86") & "</hesaplananKDV>" & vbLf
                                ' The second entry reads yuklenilenKDV from a_a87 in the same way.
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a87") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</ihracKaydiylaTeslim>" & vbLf
                            End If

                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a88") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<ihracKaydiylaTeslim>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimBedeli>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a88b") & "</teslimBedeli>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<oran>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a88ko") & "</oran>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<hesaplananKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a88") & "</hesaplananKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a88") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</ihracKaydiylaTeslim>" & vbLf
                            End If

                            Metin += vbTab & vbTab & "</ihracKaydiylaTeslimler>" & vbLf
                            Metin += vbTab & vbTab & "<tecilEdilebilirKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a89") & " </tecilEdilebilirKDV> "
                        End If

                        ' This element is always written, whether or not the ihrac block above
                        ' was.
                        Metin += vbTab & vbTab & "<ihracGerceklesmeyenTecilEdilemeyenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a90") & " </ihracGerceklesmeyenTecilEdilemeyenKDV> "

                        ' ihracVergiFark appears only for a nonzero a_a91.
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a91") <> 0 Then
                            Metin += vbTab & vbTab & "<ihracVergiFark>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a91") & " </ihracVergiFark> "
                        End If
                        ' kismiIstisnalar is keyed on the stored total a_a56. Entries take the
                        ' code from a_aNkno, the amount from a_aN and the loaded KDV from a_aN+1,
                        ' for N of 46, 48, 50, 52 and 54. The code is read with NULD like the
                        ' amounts, so it is written in that numeric text form.
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a56") <> 0 Then
                            Metin += vbTab & vbTab & "<kismiIstisnalar>" & vbLf
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a46") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<kismiIstisna>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<kod>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a46kno") & "</kod>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a46") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a47") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</kismiIstisna>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a48") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<kismiIstisna>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<kod>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a48kno") & "</kod>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a48") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a49") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</kismiIstisna>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a50") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<kismiIstisna>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<kod>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a50kno") & "</kod>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a50") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a51") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</kismiIstisna>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a52") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<kismiIstisna>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<kod>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a52kno") & "</kod>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a52") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a53") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</kismiIstisna>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a54") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<kismiIstisna>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<kod>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a54kno") & "</kod>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a54") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a55") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</kismiIstisna>" & vbLf
                            End If
                            Metin += vbTab & vbTab & "</kismiIstisnalar>" & vbLf
                            ' Both totals, a_a56 and a_a57, are stored columns and are written
                            ' only inside this block.
                            Metin += vbTab & vbTab & "<toplamKismiTeslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a56") & " </toplamKismiTeslimVeHizmetTutari> "
                            Metin += vbTab & vbTab & "<toplamKismiYuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a57") & " </toplamKismiYuklenilenKDV> "
                        End If
                        ' tamIstisnalar follows the same pattern, keyed on the total a_a68 with
                        ' entries at N of 58 to 66, but the code goes into islemTuru instead of
                        ' kod.
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a68") <> 0 Then
                            Metin += vbTab & vbTab & "<tamIstisnalar>" & vbLf
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a58") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<tamIstisna>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a58kno") & "</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a58") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a59") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</tamIstisna>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a60") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<tamIstisna>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a60kno") & "</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a60") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a61") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</tamIstisna>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a62") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<tamIstisna>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a62kno") & "</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a62") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a63") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</tamIstisna>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a64") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<tamIstisna>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a64kno") & "</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a64") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a65") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</tamIstisna>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a66") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<tamIstisna>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a66kno") & "</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a66") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<yuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a67") & "</yuklenilenKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</tamIstisna>" & vbLf
                            End If
                            Metin += vbTab & vbTab & "</tamIstisnalar>" & vbLf
                            ' Totals a_a68 and a_a69 are stored columns, like the kismi totals
                            ' above.
                            Metin += vbTab & vbTab & "<toplamTamTeslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a68") & " </toplamTamTeslimVeHizmetTutari> "
                            Metin += vbTab & vbTab & "<toplamTamYuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a69") & " </toplamTamYuklenilenKDV> "
                            ' This is the only derived total in the block: a_a56 + a_a68 is added
                            ' before concatenation, so 500 and 1500 give "2000 ". It is written
                            ' only when a_a68 is nonzero, even if a_a56 on its own is not zero.
                            Metin += vbTab & vbTab & "<istisnaKapsamiTeslimVeHizmet>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a56") + eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a68") & " </istisnaKapsamiTeslimVeHizmet> "
                        End If
                        ' digerIadeler is keyed on the total a_a80. Entries at N of 70 to 78 take
                        ' islemTuru from a_aNkno, the amount from a_aN and iadeyeKonuOlanKDV from
                        ' a_aN+1.
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a80") <> 0 Then
                            'diğer iade
                            Metin += vbTab & vbTab & "<digerIadeler>" & vbLf
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a70") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<digerIade>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a70kno") & "</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a70") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<iadeyeKonuOlanKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a71") & "</iadeyeKonuOlanKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</digerIade>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a72") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<digerIade>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a72kno") & "</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a72") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<iadeyeKonuOlanKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a73") & "</iadeyeKonuOlanKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</digerIade>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a74") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<digerIade>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a74kno") & "</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a74") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<iadeyeKonuOlanKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a75") & "</iadeyeKonuOlanKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</digerIade>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a76") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<digerIade>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a76kno") & "</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a76") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<iadeyeKonuOlanKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a77") & "</iadeyeKonuOlanKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</digerIade>" & vbLf
                            End If
                            If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a78") <> 0 Then
                                Metin += vbTab & vbTab & vbTab & "<digerIade>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<islemTuru>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a78kno") & "</islemTuru>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<teslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a78") & "</teslimVeHizmetTutari>" & vbLf
                                Metin += vbTab & vbTab & vbTab & vbTab & "<iadeyeKonuOlanKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a79") & "</iadeyeKonuOlanKDV>" & vbLf
                                Metin += vbTab & vbTab & vbTab & "</digerIade>" & vbLf
                            End If
                            Metin += vbTab & vbTab & "</digerIadeler>" & vbLf
                            ' The four closing values of this block, a_a80 through a_a83, come
                            ' straight from stored columns and exist in the file only when a_a80
                            ' is nonzero.
                            Metin += vbTab & vbTab & "<toplamDigerTeslimVeHizmetTutari>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a80") & " </toplamDigerTeslimVeHizmetTutari> "
                            Metin += vbTab & vbTab & "<toplamDigerYuklenilenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a81") & " </toplamDigerYuklenilenKDV> "
                            Metin += vbTab & vbTab & "<toplamIadeEdilebilirKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a82") & " </toplamIadeEdilebilirKDV> "
                            Metin += vbTab & vbTab & "<ihracGerceklesenTecilEdilemeyenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a83") & " </ihracGerceklesenTecilEdilemeyenKDV> "
                        End If
                        ' These four result fields, a_a38 through a_a41, are always written, even
                        ' when zero.
                        Metin += vbTab & vbTab & "<tecilEdilecekKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a38") & " </tecilEdilecekKDV> "
                        Metin += vbTab & vbTab & "<odenmesiGerekenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a39") & " </odenmesiGerekenKDV> "
                        Metin += vbTab & vbTab & "<iadeEdilmesiGerekenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a40") & " </iadeEdilmesiGerekenKDV> "
                        Metin += vbTab & vbTab & "<sonrakiDonemeDevredenKDV>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a41") & " </sonrakiDonemeDevredenKDV> "
                        ' matrahaDahilOlmayanBedel, the cumulative bedel and krediKarti are
                        ' optional and appear only when nonzero, while the monthly bedel from
                        ' a_a43 is always written.
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a42") <> 0 Then Metin += vbTab & vbTab & "<matrahaDahilOlmayanBedel>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a42") & " </matrahaDahilOlmayanBedel> "
                        Metin += vbTab & vbTab & "<teslimVeHizmetleriTeskilEdenBedelAylik>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a43") & " </teslimVeHizmetleriTeskilEdenBedelAylik> "
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a44") <> 0 Then Metin += vbTab & vbTab & "<teslimVeHizmetleriTeskilEdenBedelKumulatif>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a44") & " </teslimVeHizmetleriTeskilEdenBedelKumulatif> "
                        If eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a45") <> 0 Then Metin += vbTab & vbTab & "<krediKarti>" & eyaz.eyazdll4.NULD(SORGUTB, 0, "a_a45") & " </krediKarti> "
                        ' The closing tags must match the openings above exactly, since LoadXml
                        ' rejects text that is not well formed.
                        Metin += vbTab & "</ozel>" & vbLf
                        Metin += "</beyanname>" & vbLf
                        ' As in the beyanimYok branch, a parse exception here is outside the Try
                        ' and reaches the caller.
                        doc.LoadXml(Metin)
                        Try
                            ' Save replaces any file already at DOSYA_ISIM, so running the same
                            ' month twice leaves only the latest output.
                            doc.Save(DOSYA_ISIM)
                        Catch exx As Exception
                            ' Handled the same way as in the short branch: any Save failure ends
                            ' the call with this message and no success notice.
                            eyaz.eyazdll4.SORU("Dikkat!!!", "EBYN xml dosya yolu bulunamadı!!Lütfen Önce dosyaları Oluşturunuz!!!", "T")
                            Exit Sub
                        End Try
                        ' Reached only after a successful save of the full declaration.
                        eyaz.eyazdll4.SORU("Dikkat", DOSYA_ISIM & eyaz.eyazdll4.Sozlukde_Bul(" adıyla oluşruldu.", eyaz.eyazdll4.L_LISAN), "T")
                    Else
                        ' Reached when tbl_muhbilgi has no row with a_id 1; the period and company
                        ' rows were found, but nothing is written.
                        eyaz.eyazdll4.SORU("Uyarı", "Beyanname düzenleyen bilgileri eksik", "T")
                    End If
                Else
                    ' There is no tbl_firma row for the unpadded code, so no file name can be
                    ' built and nothing is written.
                    eyaz.eyazdll4.SORU("Uyarı", "İlgili firma kaydı bulunamadı", "T")
                End If
            End If
        Else
            ' There is no monthly row for this year and month in the company table; XMLVER is
            ' never checked on this path.
            eyaz.eyazdll4.SORU("Uyarı", "İlgili dönemin kaydı bulunamadı", "T")
        End If



    End Sub


End Class
