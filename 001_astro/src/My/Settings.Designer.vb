Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property longitudeDegs() As Integer
            Get
                Return CType(Me("longitudeDegs"),Integer)
            End Get
            Set
                Me("longitudeDegs") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property longitudeMins() As Integer
            Get
                Return CType(Me("longitudeMins"),Integer)
            End Get
            Set
                Me("longitudeMins") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("52")>  _
        Public Property latitudeDegs() As Integer
            Get
                Return CType(Me("latitudeDegs"),Integer)
            End Get
            Set
                Me("latitudeDegs") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property latitudeMins() As Integer
            Get
                Return CType(Me("latitudeMins"),Integer)
            End Get
            Set
                Me("latitudeMins") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TimeZone() As Integer
            Get
                Return CType(Me("TimeZone"),Integer)
            End Get
            Set
                Me("TimeZone") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DayLightSaving() As Integer
            Get
                Return CType(Me("DayLightSaving"),Integer)
            End Get
            Set
                Me("DayLightSaving") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property PPMMagLimit() As Integer
            Get
                Return CType(Me("PPMMagLimit"),Integer)
            End Get
            Set
                Me("PPMMagLimit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Colour_ChartBackgroundColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("Colour_ChartBackgroundColour"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Colour_ChartBackgroundColour") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Magenta")>  _
        Public Property Colour_ChartConstShapesColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("Colour_ChartConstShapesColour"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Colour_ChartConstShapesColour") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("128, 255, 255")>  _
        Public Property Colour_ChartObjectTextColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("Colour_ChartObjectTextColour"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Colour_ChartObjectTextColour") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property MDISolidColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("MDISolidColour"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MDISolidColour") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Y")>  _
        Public Property MDIGradient() As String
            Get
                Return CType(Me("MDIGradient"),String)
            End Get
            Set
                Me("MDIGradient") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Yellow")>  _
        Public Property Colour_ChartConstNamesColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("Colour_ChartConstNamesColour"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Colour_ChartConstNamesColour") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Y")>  _
        Public Property NGCFilterActive() As String
            Get
                Return CType(Me("NGCFilterActive"),String)
            End Get
            Set
                Me("NGCFilterActive") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("M")>  _
        Public Property BrightnessDirection() As String
            Get
                Return CType(Me("BrightnessDirection"),String)
            End Get
            Set
                Me("BrightnessDirection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("L")>  _
        Public Property SizeDirection() As String
            Get
                Return CType(Me("SizeDirection"),String)
            End Get
            Set
                Me("SizeDirection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property BrightnessThreshold() As Integer
            Get
                Return CType(Me("BrightnessThreshold"),Integer)
            End Get
            Set
                Me("BrightnessThreshold") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
        Public Property SizeThreshold() As Integer
            Get
                Return CType(Me("SizeThreshold"),Integer)
            End Get
            Set
                Me("SizeThreshold") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BrightnessExclude() As Boolean
            Get
                Return CType(Me("BrightnessExclude"),Boolean)
            End Get
            Set
                Me("BrightnessExclude") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SizeExclude() As Boolean
            Get
                Return CType(Me("SizeExclude"),Boolean)
            End Get
            Set
                Me("SizeExclude") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowGalaxies() As Boolean
            Get
                Return CType(Me("ShowGalaxies"),Boolean)
            End Get
            Set
                Me("ShowGalaxies") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowGlobs() As Boolean
            Get
                Return CType(Me("ShowGlobs"),Boolean)
            End Get
            Set
                Me("ShowGlobs") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowOther() As Boolean
            Get
                Return CType(Me("ShowOther"),Boolean)
            End Get
            Set
                Me("ShowOther") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowOpen() As Boolean
            Get
                Return CType(Me("ShowOpen"),Boolean)
            End Get
            Set
                Me("ShowOpen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowPnebs() As Boolean
            Get
                Return CType(Me("ShowPnebs"),Boolean)
            End Get
            Set
                Me("ShowPnebs") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowExcludeUnknown() As Boolean
            Get
                Return CType(Me("ShowExcludeUnknown"),Boolean)
            End Get
            Set
                Me("ShowExcludeUnknown") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowNebs() As Boolean
            Get
                Return CType(Me("ShowNebs"),Boolean)
            End Get
            Set
                Me("ShowNebs") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowStars() As Boolean
            Get
                Return CType(Me("ShowStars"),Boolean)
            End Get
            Set
                Me("ShowStars") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowRemarkable() As Boolean
            Get
                Return CType(Me("ShowRemarkable"),Boolean)
            End Get
            Set
                Me("ShowRemarkable") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowVRemarkable() As Boolean
            Get
                Return CType(Me("ShowVRemarkable"),Boolean)
            End Get
            Set
                Me("ShowVRemarkable") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowMagnificent() As Boolean
            Get
                Return CType(Me("ShowMagnificent"),Boolean)
            End Get
            Set
                Me("ShowMagnificent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("N")>  _
        Public Property OptAgendaACK() As String
            Get
                Return CType(Me("OptAgendaACK"),String)
            End Get
            Set
                Me("OptAgendaACK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("N")>  _
        Public Property OptMaximizeStarCharts() As String
            Get
                Return CType(Me("OptMaximizeStarCharts"),String)
            End Get
            Set
                Me("OptMaximizeStarCharts") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("N")>  _
        Public Property PrefOptionAutoRedrawDateIncDec() As String
            Get
                Return CType(Me("PrefOptionAutoRedrawDateIncDec"),String)
            End Get
            Set
                Me("PrefOptionAutoRedrawDateIncDec") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PrefTimeDisplay() As String
            Get
                Return CType(Me("PrefTimeDisplay"),String)
            End Get
            Set
                Me("PrefTimeDisplay") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial Narrow, 12pt")>  _
        Public Property font_ConstellationNameFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("font_ConstellationNameFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("font_ConstellationNameFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 9.75pt")>  _
        Public Property font_StarNameFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("font_StarNameFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("font_StarNameFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 9.75pt")>  _
        Public Property font_ConstellationObjectFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("font_ConstellationObjectFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("font_ConstellationObjectFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 9.75pt")>  _
        Public Property font_ChartAxisLabelFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("font_ChartAxisLabelFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("font_ChartAxisLabelFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Y")>  _
        Public Property firstUse() As String
            Get
                Return CType(Me("firstUse"),String)
            End Get
            Set
                Me("firstUse") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\DAL\VALRILIN.sdf")>  _
        Public ReadOnly Property VALRILINConnectionString() As String
            Get
                Return CType(Me("VALRILINConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\DAL\VALRILINMyObjects.sdf"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property VALRILINMyObjectsConnectionString() As String
            Get
                Return CType(Me("VALRILINMyObjectsConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cb_star() As Boolean
            Get
                Return CType(Me("cb_star"),Boolean)
            End Get
            Set
                Me("cb_star") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cb_star_names() As Boolean
            Get
                Return CType(Me("cb_star_names"),Boolean)
            End Get
            Set
                Me("cb_star_names") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cb_const_names() As Boolean
            Get
                Return CType(Me("cb_const_names"),Boolean)
            End Get
            Set
                Me("cb_const_names") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cb_const_shapes() As Boolean
            Get
                Return CType(Me("cb_const_shapes"),Boolean)
            End Get
            Set
                Me("cb_const_shapes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cb_Messier() As Boolean
            Get
                Return CType(Me("cb_Messier"),Boolean)
            End Get
            Set
                Me("cb_Messier") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cb_caldwell() As Boolean
            Get
                Return CType(Me("cb_caldwell"),Boolean)
            End Get
            Set
                Me("cb_caldwell") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property cb_planets() As Boolean
            Get
                Return CType(Me("cb_planets"),Boolean)
            End Get
            Set
                Me("cb_planets") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cb_ngc() As Boolean
            Get
                Return CType(Me("cb_ngc"),Boolean)
            End Get
            Set
                Me("cb_ngc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property showAzLines() As Boolean
            Get
                Return CType(Me("showAzLines"),Boolean)
            End Get
            Set
                Me("showAzLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property showAltLines() As Boolean
            Get
                Return CType(Me("showAltLines"),Boolean)
            End Get
            Set
                Me("showAltLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property showPlanisphereScreen() As Boolean
            Get
                Return CType(Me("showPlanisphereScreen"),Boolean)
            End Get
            Set
                Me("showPlanisphereScreen") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\Database2.sdf")>  _
        Public ReadOnly Property Database2ConnectionString() As String
            Get
                Return CType(Me("Database2ConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\DAL\VALRILINImages.sdf")>  _
        Public ReadOnly Property VALRILINImagesConnectionString() As String
            Get
                Return CType(Me("VALRILINImagesConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property showRADecLines() As Boolean
            Get
                Return CType(Me("showRADecLines"),Boolean)
            End Get
            Set
                Me("showRADecLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property showMoon() As Boolean
            Get
                Return CType(Me("showMoon"),Boolean)
            End Get
            Set
                Me("showMoon") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("VALRILINPlanisphereHelp.pdf")>  _
        Public Property HelpFileName() As String
            Get
                Return CType(Me("HelpFileName"),String)
            End Get
            Set
                Me("HelpFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property blackOnWhite() As Boolean
            Get
                Return CType(Me("blackOnWhite"),Boolean)
            End Get
            Set
                Me("blackOnWhite") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As My.MySettings
            Get
                Return My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
