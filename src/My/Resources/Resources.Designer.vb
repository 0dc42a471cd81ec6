Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Public Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("EvdeLix.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public ReadOnly Property alpineassault() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("alpineassault", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property AppIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("AppIcon", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        Public ReadOnly Property armoredfury() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("armoredfury", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ArmourGreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ArmourGreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ArmourYellow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ArmourYellow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property barrenbadlands() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("barrenbadlands", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property beartownbeatdown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("beartownbeatdown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property bitterwinter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bitterwinter", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property bombardmentbeach() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bombardmentbeach", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property cairocommandos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cairocommandos", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ClanList() As String
            Get
                Return ResourceManager.GetString("ClanList", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Click_Sound() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Click_Sound", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property darkmountain() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("darkmountain", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property darknight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("darknight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property deathvalley() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("deathvalley", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property defcon6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("defcon6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property desertfury() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("desertfury", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property destructionstation() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("destructionstation", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Dismissed() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Dismissed", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property dogsofwar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dogsofwar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property dustdevil() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dustdevil", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property easterneverglades() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("easterneverglades", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property elscorcho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("elscorcho", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Error_Mark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Error_Mark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Error_Sound() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Error_Sound", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Exclamation_Mark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Exclamation_Mark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Exclamation_Sound() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Exclamation_Sound", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property fallenempire() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fallenempire", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property finalcrusade() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("finalcrusade", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property flasheffect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flasheffect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property flashfire() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flashfire", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property floodedplains() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("floodedplains", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property forgottenforest() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("forgottenforest", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property fortressavalanche() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fortressavalanche", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property freefirezone() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("freefirezone", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property goldenoasis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("goldenoasis", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property greenpastures() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("greenpastures", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property heartlandshield() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("heartlandshield", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property homelandalliance() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("homelandalliance", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property hostiledawn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hostiledawn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Information_Mark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Information_Mark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property irondragon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("irondragon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property killingfields() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("killingfields", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property leipziglowlands() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("leipziglowlands", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property lightsout() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lightsout", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property loneeagle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("loneeagle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property MainTitle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MainTitle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property manicaggression() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("manicaggression", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property MenuItemTitle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MenuItemTitle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property MenuItemTitle_Small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MenuItemTitle_Small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property mountainfox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mountainfox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property mountainguns() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mountainguns", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property NoMapImage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoMapImage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property northamerica() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("northamerica", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Notify_Sound() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Notify_Sound", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property overland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("overland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property PrepareForSonicBoom() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("PrepareForSonicBoom", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Question_Mark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Question_Mark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property redrock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("redrock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ReplayIcon() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ReplayIcon", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Public ReadOnly Property ReplayPlayer() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ReplayPlayer", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Public ReadOnly Property rockyrampage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rockyrampage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property rogueagent() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rogueagent", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sandserpent() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sandserpent", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property seasidemutiny() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("seasidemutiny", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property silentriver() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("silentriver", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property EvdeLix166() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EvdeLix166", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property thefrontline() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("thefrontline", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ThisIsTooEasy() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("ThisIsTooEasy", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property tournamenta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tournamenta", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property tournamentb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tournamentb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property tournamentcity() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tournamentcity", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property tournamentcontinent() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tournamentcontinent", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property tournamentdesert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tournamentdesert", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property tournamentisland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tournamentisland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property tournamentlake() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tournamentlake", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property tournamentplains() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tournamentplains", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property tournamenttundra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tournamenttundra", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property tournamenturban() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tournamenturban", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property twilightflame() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("twilightflame", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property victoryvalley() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("victoryvalley", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Waste() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Waste", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property wastelandwarlords() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wastelandwarlords", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property westrussian() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("westrussian", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property whiteout() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("whiteout", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property windingriver() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("windingriver", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property winterwolf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("winterwolf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
