' Holds the program's shared state: angle conversion constants, details of the object under the
' star chart's mouse pointer, user preferences in RegGlobals, and catalogue arrays for stars,
' variable stars, constellations, Messier, Caldwell, NGC and other objects. Every field is Shared,
' so every caller reads and writes the same copy. Most catalogues pair their array with a Boolean
' loaded flag and a count, so code that fills an array must set all of them together. Option
' Strict Off allows implicit narrowing conversions, such as typed-less constants and mixed numeric
' comparisons.
Option Explicit On
Option Strict Off

Imports System.Drawing.Drawing2D
Imports VALRILINImage.Telescope
Imports System.ComponentModel
Imports VALRILINImage

Public Class globalVars
    Public Shared gVERSION As String = Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
    '-------------------COMMON LIDRARY GLOBAL VARIABLES-------------------------

    Public Const RADS As Single = 57.29578      ' Constant conversion factor for radians
    ''' <summary>
    ''' About 0.0174533, so multiplying degrees by DEGS gives radians and multiplying radians by
    ''' RADS gives degrees; 180 * DEGS is about 3.14159.
    ''' </summary>
    Public Const DEGS As Single = 1 / RADS
    Public Const USER_EXCEPTION As Integer = 40000  ' allows user to set error numbers above 40000

    '------------------------------------------------------------ 
    '  MODULE GLOBAL VARIABES
    '------------------------------------------------------------ 
    Public Shared ScopeRespond As Boolean
    Public Const MaxResponseTry As Short = 30
    Public Shared ScopeDisplayFormat As String

    ''' <summary>
    ''' Declared without a type, so it takes Integer from its literal.
    ''' </summary>
    Public Const StarChartMouseProximity = 5
    ''' <summary>
    ''' Shared enum fields start at zero, so CurrentObjectType reads objectType.noObject until
    ''' assigned; the string fields below start as Nothing rather than empty.
    ''' </summary>
    Public Shared CurrentObjectType As objectType
    Public Shared CurrentObjectNbr As String
    Public Shared CurrentObjectConst As String
    Public Shared CurrentObjectNotes As String
    Public Shared CurrentObjectDescription As String
    Public Shared CurrentObjectPosition As String

    ''' <summary>
    ''' This is display text only; objectType.noObject is a separate enum member, always reached
    ''' through the enum name.
    ''' </summary>
    Public Const noObject As String = "No object currently under mouse pointer"
    ''' <summary>
    ''' Being Integer, these widen when compared with the Single and Double magnitude and position
    ''' fields declared below.
    ''' </summary>
    Public Const NO_MAG As Integer = -99
    Public Const NO_POSITION As Integer = -9999

    ''' <summary>
    ''' Values are explicit, so reordering members keeps their numbers. The order differs from
    ''' objectType (Star is 6 here, star is 3 there), so never cast one enum to the other.
    ''' </summary>
    Public Enum enumAgendaType As Integer
        Messier = 0
        caldwell = 1
        NGC = 2
        ic = 3
        Planet = 4
        Personal = 5
        Star = 6
    End Enum

    ''' <summary>
    ''' Values are implicit and run 0 to 5 in declaration order, so inserting a member renumbers
    ''' every later one; noObject stays 0, the default of any unassigned field of this type.
    ''' </summary>
    Public Enum objectType
        noObject = 0
        messier
        caldwell
        star
        ngc
        planet
    End Enum

    ''' <summary>
    ''' Holds integer pixel coordinates alongside RA and Dec kept as text; an unset type field reads
    ''' noObject.
    ''' </summary>
    Public Structure gAllChartObjectPositions
        Dim Xpos As Integer
        Dim YPos As Integer
        Dim description As String
        Dim RA As String
        Dim Dec As String
        Dim type As objectType
        Dim code As String
        Dim Constellation As String
        Dim Notes As String
        Dim ngcType As String
        Dim ngcCodedDesc As String
    End Structure


    ''' <summary>
    ''' All members start at their defaults: Colors as Color.Empty, Fonts and strings as Nothing,
    ''' Booleans False, numbers zero.
    ''' </summary>
    Public Structure stRegistryEntries
        Dim FirstUse As String  ' Y N  < needed to be read in before form field population >
        Dim ShowPlanisphereScreen As Boolean
        Dim GCVSMag As Single
        Dim GCVSAmplitude As Single
        Dim latitudeDegs As Integer
        Dim latitudeMins As Integer
        Dim longitudeDegs As Integer
        Dim longitudeMins As Integer
        Dim Ds As Short
        Dim Tz As Short
        Dim Gp As Double ' Geodetic Latitude, decimal degrees +N
        Dim Gl As Double ' E longitude in decimal degrees
        Dim HomeFolder As String
        Dim Colour_ChartBackgroundColour As System.Drawing.Color
        Dim Colour_ChartConstShapesColour As System.Drawing.Color
        Dim Colour_ChartConstNamesColour As System.Drawing.Color
        Dim Colour_ChartObjectTextColour As System.Drawing.Color
        Dim MDISolidColour As System.Drawing.Color
        Dim MDIGradientYN As String
        Dim NGCFilterActive As String
        Dim NGCBrightDirection As String
        Dim NGCSizeDirection As String
        Dim MaximizeStarCharts As String
        Dim PrefOptionAutoRedrawDateIncDec As String
        Dim PrefOptionACKAgenda As String
        Dim PrefTimeDisplay As String

        ''' <summary>
        ''' Byte limits these thresholds to 0 through 255.
        ''' </summary>
        Dim NGCBrightThreshold As Byte
        Dim NGCSizeThreshold As Byte
        Dim NGCExcludeUnknownBrightness As Boolean
        Dim NGCExcludeUnknownSize As Boolean
        Dim NGCGalaxies As Boolean
        Dim NGCGlobs As Boolean
        Dim NGCOther As Boolean
        Dim NGCOpen As Boolean
        Dim NGCPnebs As Boolean
        Dim NGCExcludeUnknown As Boolean
        Dim NGCNebs As Boolean
        Dim NGCStars As Boolean
        Dim NGCRemarkable As Boolean
        Dim NGCVRemarkable As Boolean
        Dim NGCMagnificent As Boolean
        Dim OptAgendaACK As String

        Dim font_constellationNameFont As Font
        Dim font_constellationObjectFont As Font
        Dim font_ChartAxisLabelsFont As Font

        Dim Colour_AltAzBorderLineColour As Color
        Dim Colour_AltAzGphBackground As Color
        Dim Colour_AltAzGph3DBorder As Color
        Dim Colour_AltAzGraphDataLines As Color
        Dim Colour_AltAzGraphContainerBackgroundStart As Color
        Dim Colour_AltAzGraphContainerBackgroundEnd As Color
        Dim Colour_AltAzGraphNight As Color
        Dim Colour_AltAzAltLabelColour As Color

        ''' <summary>
        ''' Left unsized, so it is Nothing until assigned or ReDim'd.
        ''' </summary>
        Dim Filter() As String
    End Structure

    ' COMMON LIBRARY SUPPORTING STRUCTURES
    '-------------------------------------
    Public Structure stPlanetsType
        Dim pname() As String
        Dim Ra() As Double
        Dim Dec() As Double
        Dim Mag() As Double
        Dim Size() As Double
        Dim Phase() As Double
        Dim DistAU() As Double
        Dim Elong() As Double
        Dim RiseUT() As Double
        Dim Set_UT() As Double

        ''' <summary>
        ''' ReDim(9) gives ten elements, indexes 0 to 9, in every array. The arrays are Nothing
        ''' until this runs, so it must be called before any index is used. ReDim without Preserve
        ''' means a second call discards all stored values.
        ''' </summary>
        Public Sub Initialize()
            ReDim pname(9)
            ReDim Ra(9)
            ReDim Dec(9)
            ReDim Mag(9)
            ReDim Size(9)
            ReDim Phase(9)
            ReDim DistAU(9)
            ReDim Elong(9)
            ReDim RiseUT(9)
            ReDim Set_UT(9)
        End Sub
    End Structure

    ''' <summary>
    ''' One shared copy; because the structure is a value type, copying RegGlobals to a local and
    ''' editing the local leaves this field unchanged.
    ''' </summary>
    Public Shared RegGlobals As stRegistryEntries

    Public Structure stConstBoundaryPointsType
        Dim const_code As String
        Dim Ra As Double
        Dim Dec As Double
        Dim span_0hr_yn As String
        Dim seq As Short
    End Structure
    ''' <summary>
    ''' The flag, array and total form one set; TotalBoundaryPts counts filled entries and may
    ''' differ from the array's upper bound.
    ''' </summary>
    Public Shared ConstBoundaryPointsLoaded As Boolean = False
    Public Shared ConstBoundaryPoints() As stConstBoundaryPointsType
    Public Shared TotalBoundaryPts As Integer

    Public Structure stConstFigureType
        Dim ConstCode As String
        Dim seq As Short
        Dim Ra As Double
        Dim Dec As Double
    End Structure
    Public Shared constFigPtsLoaded As Boolean = False
    Public Shared constFigure() As stConstFigureType
    Public Shared totalConstFigPts As Integer

    Public Structure stTypeLX200Stars
        Dim Ra As Double
        Dim Dec As Double
        Dim Mag As Double
        Dim Name As String
        Dim nbr As Short
        Dim align As Boolean
        Dim const_code As String
    End Structure
    ''' <summary>
    ''' The count is a Short, so it cannot exceed 32767 entries.
    ''' </summary>
    Public Shared LX200Stars() As stTypeLX200Stars
    Public Shared totalLX200Stars As Short
    Public Shared LX200StarsLoaded As Boolean

    ''' <summary>
    ''' Ra, Dec and the magnitudes are Single, about seven significant digits, unlike the Double
    ''' fields in the other catalogue structures; the sign of Dec is also kept as separate text.
    ''' </summary>
    Public Structure stAllStarPositions
        Dim PPM As String
        Dim Ra As Single
        Dim Dec As Single
        Dim DecSign As String
        Dim MagVisual As Single
        Dim MagVisualMax As Single
        Dim SpectralType As String
        Dim Name As String
        Dim lx200AlignNbr As Short
        Dim Notes As String
    End Structure
    ''' <summary>
    ''' Keeps its array, loaded flag and count inside one value, unlike the separate Shared fields
    ''' used for most other catalogues.
    ''' </summary>
    Public Structure allStars
        Dim pos() As stAllStarPositions
        Dim StarsLoaded As Boolean
        Dim TotalStars As Integer
    End Structure
    Public Shared stars As allStars
    ''' <summary>
    ''' Declaring this field before its structure is allowed, since member order within a class does
    ''' not matter.
    ''' </summary>
    Public Shared variableStars As stAllVariableStars


    Public Structure stAllVariableStars
        Dim pos() As stAllStarPositions
        Dim StarsLoaded As Boolean
        Dim TotalStars As Integer
        ''' <summary>
        ''' A Byte, so only values 0 to 255 can be recorded.
        ''' </summary>
        Dim MagLimitLoaded As Byte
    End Structure

    Public Structure stTypeMessierCaldwell
        Dim no As Short
        Dim const_code As String
        Dim Ra As Double
        Dim Dec As Double
        Dim desc As String
        Dim Typ As String
        Dim Mag As Double
        Dim notes As String
    End Structure
    ''' <summary>
    ''' Sized at declaration: (110) gives 111 elements, indexes 0 to 110, for both messier and
    ''' caldwell.
    ''' </summary>
    Public Shared messier(110) As stTypeMessierCaldwell
    Public Shared messierLoaded As Boolean
    Public Shared caldwell(110) As stTypeMessierCaldwell
    Public Shared caldwellLoaded As Boolean
    Public Shared CaldwellNbrLoaded As Short

    Public Structure stNGCType
        Dim code As String
        Dim Description As String
    End Structure
    Public Shared NGCTypes() As stNGCType
    Public Shared totalNGCType As Short
    Public Shared NGCTypeLoaded As Boolean

    Public Structure stNGCDescription
        Dim code As String
        Dim meaning As String
    End Structure
    Public Shared NGCDescriptions() As stNGCDescription
    Public Shared totalNGCDescrip As Short
    Public Shared NGCDescripLoaded As Boolean

 
    ''' <summary>
    ''' The object number is text, not numeric. BrightnessScale and SizeScale are Byte, the same
    ''' type as RegGlobals.NGCBrightThreshold and NGCSizeThreshold, so they compare directly.
    ''' </summary>
    Public Structure stAllNGCPositions
        Dim no As String
        Dim ConstCode As String
        Dim NGCorIC As String
        Dim Ra As Single
        Dim Dec As Single
        Dim MagAndType As String
        Dim Magnitude As Single
        Dim Diam As Single
        Dim desc As String
        Dim ExpandedDesc As String
        Dim Typ As String
        Dim BrightnessScale As Byte
        Dim SizeScale As Byte
    End Structure

    Public Structure allNGC
        Dim pos() As stAllNGCPositions
        Dim NGCLoaded As Boolean
        Dim Total As Integer
    End Structure
    Public Shared NGC As allNGC

    Public Structure stTypeBestObject
        Dim Name As String
        Dim ConstCode As String
        Dim lx200_keypad As String
        Dim MagPrimary As String
        Dim MagSecondary As String
        Dim Separation As String
        Dim Typ As String
        Dim Ra As Single
        Dim Dec As Single
        Dim desc As String
    End Structure
    Public Shared bestObjects() As stTypeBestObject
    Public Shared bestObjectsLoaded As Boolean
    Public Shared bestObjectsTotal As Integer


    Public Structure stConstellationType
        Dim code As String
        Dim Name As String
        Dim MidRA As Double
        Dim MidDec As Double
        Dim Span0Hr As String
        Dim plot_ra_min As Short
        Dim plot_ra_max As Short
        Dim plot_dec_min As Short
        Dim plot_dec_max As Short
    End Structure

    ''' <summary>
    ''' (89) gives 90 elements, indexes 0 to 89; totalConst records how many are filled.
    ''' </summary>
    Public Shared constellations(89) As stConstellationType
    Public Shared totalConst As Short
    Public Shared constLoaded As Boolean

    ''' <summary>
    ''' Its arrays are Nothing until planetData.Initialize is called.
    ''' </summary>
    Public Shared planetData As stPlanetsType
    ''' <summary>
    ''' Unsized until filled; deepSkyObjectTypeNbr holds its count and deepSkyObjectTypeLoaded its
    ''' flag.
    ''' </summary>
    Public Shared deepSkyObjects() As stDeepSkyObjectTypes 'variable arrays for types of  objects 
    Public Shared deepSkyObjectTypeNbr As Short
    Public Shared deepSkyObjectTypeLoaded As Boolean

    Public Structure stDeepSkyObjectTypes
        Dim code As String
        Dim Description As String
    End Structure
 
End Class
