' The project's image resources (My.Resources): each one a blank placeholder in Resources.resx.
Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("GALBEREX.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ara() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ara"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property checkin() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("checkin"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cikis() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cikis"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property devam() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("devam"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property duzelt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("duzelt"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ekle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ekle"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folderopen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folderopen"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gib_logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gib_logo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property guncel1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("guncel1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kaydet() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("kaydet"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property loading() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("loading"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nexit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("nexit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pda() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pda"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rapor() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rapor"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rapor1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rapor1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sec() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sec"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property services() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("services"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sil() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sil"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property yenile() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("yenile"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
