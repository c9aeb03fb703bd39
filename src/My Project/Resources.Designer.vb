Namespace My.Resources

    ''' <summary>
    ''' Images du programme (My Project/Resources.resx), lues par les formulaires et la note de calcul.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("LaboBeton.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property


        Friend ReadOnly Property aide() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("aide"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property valider() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("valider"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property data() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("data"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ouvrir() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ouvrir"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CalculatriceW() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CalculatriceW"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trafficlight_red() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("trafficlight_red"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trafficlight_yellow() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("trafficlight_yellow"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Test700x400() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Test700x400"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Test530x430() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Test530x430"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RésistanceMoyenne_Dreux() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RésistanceMoyenne_Dreux"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RésistanceMoyenne_BaronOllivier() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RésistanceMoyenne_BaronOllivier"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
