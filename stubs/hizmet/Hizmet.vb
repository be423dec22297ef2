' Stands in for the suite's outside programs that the main window's Hizmetler menu starts (KASA.exe, TERAZI.exe, pda.exe,
' XLSIMPORT.exe, e-SMS.exe, puan.exe, DIZAYN.exe); the build copies this one program beside GALBEREX.exe under each of those
' names. It does none of their work: it shows a window titled with the name it was started under, listing the arguments it
' got and the connection it read from ccon.ini in the current folder, and writes its name, its process id and the same lines
' to hizmet.txt there.
Module Hizmet
    Sub Main(ByVal args() As String)
        Dim Ad As String = IO.Path.GetFileName(Reflection.Assembly.GetEntryAssembly().Location)
        Dim Satirlar As New List(Of String)(args)
        Dim Baglanti As String = ""
        If IO.File.Exists("ccon.ini") Then
            FileOpen(1, "ccon.ini", OpenMode.Input) : Input(1, Baglanti) : FileClose(1)
        End If
        Satirlar.Add("ccon.ini: " & Baglanti)
        IO.File.WriteAllLines("hizmet.txt", {Ad, CStr(Process.GetCurrentProcess().Id)}.Concat(Satirlar))
        Dim F As New Form With {.Text = Ad, .Width = 640, .Height = 240}
        F.Controls.Add(New ListBox With {.Dock = DockStyle.Fill, .DataSource = Satirlar})
        Application.Run(F)
    End Sub
End Module
