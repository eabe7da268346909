' Reads catalogue tables through basSQLGetAllTableData and turns each returned DataTable row into
' a typed list item for the user interface. Every function follows the same path: fetch one
' DataTable, walk its rows in order, build an object with per-column conversions, append it, and
' return the list. GetAllConstObjects merges rows from up to four catalogues into one
' ConstObjectList list, using a fixed source label for each. BrightestStarsList holds one star
' and, in its constructor, derives readable RA/Dec strings and decimal RA/Dec from the sexagesimal
' parts.
#Region "Imports directives"
Imports astro.Enumerations
#End Region

Module BASPopulateLists

    'Declare instances
    Dim coord As New coordinates()
    Dim planets As New planetsCalc()

#Region "Constellation short list"

    ''' <summary>
    ''' Get a list of all constellations
    ''' </summary>
    ''' <returns>List of constellations</returns>
    Public Function GetAllConstellationShortList(Optional ByVal pConstCode As String = "") As List(Of ConstellationShortList)

        Dim mDRow As DataRow
        Dim mTable As DataTable = New DataTable
        Dim mConstShortList As ConstellationShortList
        Dim mListOfConst As List(Of ConstellationShortList) = New List(Of ConstellationShortList)

        ' An empty code (the default) selects every constellation; any other value is passed
        ' through as a filter on the constellation code.
        If pConstCode = "" Then
            mTable = basSQLGetAllTableData.GetAllConstellationsAsDataTable()
        Else
            mTable = basSQLGetAllTableData.GetConstellationsAsDataTableByCode(pConstCode)
        End If

        ' Columns read with CType must not be DBNull, because CType on DBNull throws
        ' InvalidCastException and ends the whole load.
        For Each mDRow In mTable.Rows
            mConstShortList = New ConstellationShortList(CType(mDRow("name"), String), _
                                                         CType(mDRow("code"), String), _
                                                         CType(mDRow("span_ra_0hr_yn"), String), _
                                                         CType(mDRow("ra_mid_point"), Single), _
                                                         CType(mDRow("dec_mid_point"), Single))

            ' These three values are not constructor parameters, so they are assigned after
            ' construction. The Integer cast of the area rounds to the nearest whole number rather
            ' than truncating.
            mConstShortList.messier_objects = CType(mDRow("messier_objects"), String)
            mConstShortList.area_sq_degrees = CType(mDRow("area_sq_degrees"), Integer)
            mConstShortList.first_mag_stars = CType(mDRow("first_mag_stars"), String)

            mListOfConst.Add(mConstShortList)

        Next

        ' If the query returns no rows, an empty list is returned, not Nothing.
        Return mListOfConst

    End Function

#End Region

#Region "Brightest Stars list"

    ''' <summary>
    ''' Get all brightest stars
    ''' </summary>
    ''' <returns>List of brighest stars</returns>
    Public Function GetAllBrightestStars() As List(Of BrightestStarsList)

        Dim mDRow As DataRow
        Dim mTable As DataTable = New DataTable
        Dim mBrightestStarlist As BrightestStarsList
        Dim mListofBrightestStars As List(Of BrightestStarsList) = New List(Of BrightestStarsList)

        mTable = basSQLGetAllTableData.GetAllBrightestStarsAsDataTable()

        For Each mDRow In mTable.Rows

            ' Appending "" lets name and remarks tolerate DBNull, because VB concatenation treats
            ' DBNull as an empty string. The other columns are converted with CType, so a null in
            ' any of them throws.
            mBrightestStarlist = New BrightestStarsList(mDRow("name") & "", _
                                                        CType(mDRow("const_code"), String), _
                                                        CType(mDRow("V"), Single), _
                                                        CType(mDRow("letter"), String), _
                                                        CType(mDRow("spectral_type"), String), _
                                                        mDRow("remarks") & "", _
                                                        CType(mDRow("ra_hr"), Integer), _
                                                        CType(mDRow("ra_mins"), Single), _
                                                        CType(mDRow("dec_degs"), Integer), _
                                                        CType(mDRow("dec_mins"), Integer))
            mListofBrightestStars.Add(mBrightestStarlist)

        Next

        Return mListofBrightestStars

    End Function

#End Region

#Region "PPM Stars list"

    ''' <summary>
    ''' Get a list of all PPM stars
    ''' </summary>
    ''' <returns>List of PPM stars</returns>
    Public Function GetAllPPMStarsAsList() As List(Of PPMList)

        'PPM (Positions and Proper Motions) Star Database (VI/29)
        '[I/146] PPM star database (4007650 stars) (PPM Consortium 1991-1997)
        'Magnitude APM (B-band) V=2.7-13.6 (-26.7 mag for the Sun)
        'Galactic central bulge and disc evolution
        'CDS 1995


        Dim mDRow As DataRow
        Dim mTable As DataTable = New DataTable
        Dim mPPMList As PPMList
        Dim mListofPPMStars As List(Of PPMList) = New List(Of PPMList)

        mTable = basSQLGetAllTableData.GetAllPPMAsDataTable()

        For Each mDRow In mTable.Rows

            ' The text columns use the & "" pattern, so nulls become empty strings. vmag, ra and
            ' dec are converted with CType, so each row must hold values for these three.
            mPPMList = New PPMList(mDRow("id") & "", _
                                    CType(mDRow("vmag"), Single), _
                                    mDRow("spectral_type") & "", _
                                    CType(mDRow("ra"), Single), _
                                    CType(mDRow("dec"), Single), _
                                    mDRow("sao_nbr") & "", _
                                    mDRow("notes") & "", _
                                    mDRow("class") & "", _
                                    mDRow("star_name") & "")
            mListofPPMStars.Add(mPPMList)

        Next

        Return mListofPPMStars

    End Function

#End Region

#Region "Constellation elements (objects) list"

    ''' <summary>
    ''' Get a list of all elements (objects or points of interests) of a given constellation
    ''' </summary>
    ''' <param name="pConstCode">Constellation code</param>
    ''' <param name="pShowObjectMessier">Show Messier object</param>
    ''' <param name="pShowObjectCaldwell">Show Caldwell objects</param>
    ''' <param name="pShowObjectNGC">Show NGC objects</param>
    ''' <param name="pShowBrightStars">Show Bright stars</param>
    ''' <returns>List of constellations elements (objects)</returns>
    Public Function GetAllConstObjects(ByVal pConstCode As String, ByVal pShowObjectMessier As Boolean, _
                                       ByVal pShowObjectCaldwell As Boolean, _
                                       ByVal pShowObjectNGC As Boolean, _
                                       ByVal pShowBrightStars As Boolean) _
                                       As List(Of ConstObjectList)

        ' One DataTable variable is reused for each enabled catalogue. Rows from different sources
        ' therefore never mix within a loop; they meet only in the result list.
        Dim mDRow As DataRow
        Dim mTable As DataTable = New DataTable
        Dim mConstObject As ConstObjectList
        Dim mListofConstObjects As List(Of ConstObjectList) = New List(Of ConstObjectList)

        'Bright stars
        If pShowBrightStars Then
            ' Bright stars come first in the result, followed by Messier, Caldwell and NGC objects
            ' in that order. With every flag False, the list is returned empty.
            mTable = basSQLGetAllTableData.GetAllBrightestStarsAsDataTableByConst(pConstCode)

            For Each mDRow In mTable.Rows

                ' The magnitude V is converted to a String here, while GetAllBrightestStars keeps
                ' it as a Single. The same column can therefore be compared numerically in one
                ' list but not in the other.
                mConstObject = New ConstObjectList("Bright Star", _
                                                    CType(mDRow("letter"), String), _
                                                    "STAR", _
                                                    CType(mDRow("V"), String), _
                                                    CType(mDRow("ra_hr"), Integer), _
                                                    CType(mDRow("ra_mins"), Integer), _
                                                    CType(mDRow("dec_degs"), Integer), _
                                                    CType(mDRow("dec_mins"), Integer), _
                                                    CType(mDRow("remarks"), String))
                mListofConstObjects.Add(mConstObject)

            Next

        End If

        'Messier
        If pShowObjectMessier Then

            ' An empty type string is passed together with the constellation code. How the query
            ' treats the empty type is decided inside basSQLGetAllTableData.
            mTable = basSQLGetAllTableData.getAllMessierAsDataTableByTypeAndConst("", pConstCode)
            For Each mDRow In mTable.Rows

                mConstObject = New ConstObjectList("Messier", _
                                                   CType(mDRow("nbr"), String), _
                                                   CType(mDRow("type"), String), _
                                                   CType(mDRow("magnitude"), String), _
                                                   CType(mDRow("ra_hrs"), Integer), _
                                                   CType(mDRow("ra_mins"), Integer), _
                                                   CType(mDRow("dec_degs"), Integer), _
                                                   CType(mDRow("dec_mins"), Integer), _
                                                   CType(mDRow("comments"), String))
                mListofConstObjects.Add(mConstObject)

            Next

        End If

        'Caldwell objects
        If pShowObjectCaldwell Then
            ' Caldwell rows are built from the same column names as Messier rows, so both query
            ' results must expose nbr, type, magnitude, ra_hrs, ra_mins, dec_degs, dec_mins and
            ' comments.
            mTable = basSQLGetAllTableData.getAllCaldwellAsDataTableByTypeAndConst("", pConstCode)

            For Each mDRow In mTable.Rows

                mConstObject = New ConstObjectList("Caldwell", _
                                                   CType(mDRow("nbr"), String), _
                                                   CType(mDRow("type"), String), _
                                                   CType(mDRow("magnitude"), String), _
                                                   CType(mDRow("ra_hrs"), Integer), _
                                                   CType(mDRow("ra_mins"), Integer), _
                                                   CType(mDRow("dec_degs"), Integer), _
                                                   CType(mDRow("dec_mins"), Integer), _
                                                   CType(mDRow("comments"), String))
                mListofConstObjects.Add(mConstObject)

            Next

        End If

        'NGC
        If pShowObjectNGC Then
            ' NGC rows differ from Messier and Caldwell rows: the identifier comes from id and the
            ' remarks from description.
            mTable = basSQLGetAllTableData.getAllNGCAsDataTableByConst(pConstCode)
            For Each mDRow In mTable.Rows
                mConstObject = New ConstObjectList("NGC", _
                                                   CType(mDRow("id"), String), _
                                                   CType(mDRow("type"), String), _
                                                   CType(mDRow("magnitude"), String), _
                                                   CType(mDRow("ra_hrs"), Integer), _
                                                   CType(mDRow("ra_mins"), Integer), _
                                                   CType(mDRow("dec_degs"), Integer), _
                                                   CType(mDRow("dec_mins"), Integer), _
                                                   CType(mDRow("description"), String))

                ' Nothing removes duplicates, so an object found in more than one enabled
                ' catalogue appears once per catalogue.
                mListofConstObjects.Add(mConstObject)
            Next
        End If

        Return mListofConstObjects

    End Function

#End Region

End Module

#Region "Brightest Stars class"

    ''' <summary>
    ''' Holds one bright star. The constructor fills the raw fields and then derives the readable
    ''' raStr/decStr and the decimal ra/dec, so these stay consistent only if the coordinates are
    ''' set through the constructor. Setting raHrs, raMins, decDegs or decMins later does not update
    ''' the derived values.
    ''' </summary>
    Public Class BrightestStarsList

#Region "Private variables"
        Private _name As String
        Private _constCode As String
        Private _magnitude As Single
        Private _designation As String
        Private _spectralType As String
        Private _notes As String
        Private _raHrs As Integer
        ''' <summary>
        ''' RA minutes are kept as a Single, so fractional minutes survive here, unlike declination
        ''' minutes.
        ''' </summary>
        Private _raMins As Single
        Private _raStr As String
        Private _ra As Single
        Private _decDegs As Integer
        ''' <summary>
        ''' Stored as an Integer even though the decMins property exposes a Single. Any fraction is
        ''' lost in the setter.
        ''' </summary>
        Private _decMins As Integer
        Private _decStr As String
        ''' <summary>
        ''' Decimal declination. The constructor reads its sign to decide which prefix decStr gets.
        ''' </summary>
        Private _dec As Single
#End Region

#Region "Properties"

        Public Property name() As String
            Get
                Return _name
            End Get
            Set(ByVal Value As String)
                _name = Value
            End Set
        End Property

        Public Property constCode() As String
            Get
                Return _constCode
            End Get
            Set(ByVal Value As String)
                _constCode = Value
            End Set
        End Property

        Public Property magnitude() As Single
            Get
                Return _magnitude
            End Get
            Set(ByVal Value As Single)
                _magnitude = Value
            End Set
        End Property

        'The designation is most commonly a single greek letter, like Theta. But it could be something else
        'Use Greek letter short code if possible
        Public Property designation() As String
            Get
                Return _designation
            End Get
            Set(ByVal Value As String)
                _designation = Value
            End Set
        End Property

        Public Property spectralType() As String
            Get
                Return _spectralType
            End Get
            Set(ByVal Value As String)
                _spectralType = Value
            End Set
        End Property

        Public Property notes() As String
            Get
                Return _notes
            End Get
            Set(ByVal Value As String)
                _notes = Value
            End Set
        End Property

        Public Property raHrs() As Integer
            Get
                Return _raHrs
            End Get
            Set(ByVal Value As Integer)
                _raHrs = Value
            End Set
        End Property

        Public Property raMins() As Single
            Get
                Return _raMins
            End Get
            Set(ByVal Value As Single)
                _raMins = Value
            End Set
        End Property

        Public Property decDegs() As Integer
            Get
                Return _decDegs
            End Get
            Set(ByVal Value As Integer)
                _decDegs = Value
            End Set
        End Property

        Public Property decMins() As Single
            Get
                Return _decMins
            End Get
            Set(ByVal Value As Single)
                ' CInt rounds to the nearest integer, with halves going to the even neighbour:
                ' 30.5 becomes 30 and 31.5 becomes 32. The constructor passes an Integer, so
                ' nothing is lost there.
                _decMins = CInt(Value)
            End Set
        End Property

        'RA and Dec readable strings
        Public Property raStr() As String
            Get
                Return _raStr
            End Get
            Set(ByVal Value As String)
                _raStr = Value
            End Set
        End Property

        'RA and Dec readable strings
        Public Property decStr() As String
            Get
                Return _decStr
            End Get
            Set(ByVal Value As String)
                _decStr = Value
            End Set
        End Property

        'RA and Dec decimal based
        Public Property dec() As Single
            Get
                Return _dec
            End Get
            Set(ByVal Value As Single)
                _dec = Value
            End Set
        End Property

        Public Property ra() As Single
            Get
                Return _ra
            End Get
            Set(ByVal Value As Single)
                _ra = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Constructor for Bright star object
        ''' </summary>
        ''' <param name="pname">Star name</param>
        ''' <param name="pconstCode">Constellation code</param>
        ''' <param name="pmagnitude">Star magnitude</param>
        ''' <param name="pdesignation">Star greek letter</param>
        ''' <param name="pspectralType">Star spectral type</param>
        ''' <param name="pnotes">Star notes</param>
        ''' <param name="praHrs">RA Hrs</param>
        ''' <param name="praMins">RA Mins</param>
        ''' <param name="pdecDegs">Dec Degrees</param>
        ''' <param name="pdecMins">Dec Mins</param>
        Sub New(ByVal pname As String, _
                ByVal pconstCode As String, _
                ByVal pmagnitude As Single, _
                ByVal pdesignation As String, _
                ByVal pspectralType As String, _
                ByVal pnotes As String, _
                ByVal praHrs As Integer, _
                ByVal praMins As Single, _
                ByVal pdecDegs As Integer, _
                ByVal pdecMins As Integer)

            ' Values are assigned through the properties rather than the fields, so decMins passes
            ' through the CInt conversion in its setter.
            Me.name = pname
            Me.constCode = pconstCode
            Me.magnitude = pmagnitude
            Me.spectralType = pspectralType
            Me.designation = pdesignation
            Me.notes = pnotes

            Me.raHrs = praHrs
            Me.raMins = praMins
            Me.decDegs = pdecDegs
            Me.decMins = pdecMins

            'String readable coordinates
            Me.raStr = Format(praHrs, "00") & ":" & Format(praMins, "00")
            ' Degrees keep their own sign from Format, while minutes use Math.Abs, so -12 degrees
            ' 30 minutes becomes "-12:30" and never "-12:-30". Format with "00" also rounds
            ' fractional RA minutes on the line above: 5.7 gives "06".
            Me.decStr = Format(pdecDegs, "00") & ":" & Format(Math.Abs(pdecMins), "00")

            'Decimal values for sorting
            calculations.HMStoDecimal(praHrs, praMins, 0, Me.ra)
            ' The sign test below reads Me.dec as it stands after this call, so both conversions
            ' must run before the prefix is chosen.
            calculations.HMStoDecimal(pdecDegs, pdecMins, 0, Me.dec)

            'Enhance String coordinates with sign (negative degrees print their own)
            If Me.dec >= 0 Then
                ' A declination of zero or more gets an explicit "+", because Format prints no
                ' sign for positive values: 5 degrees 10 minutes becomes "+05:10".
                Me.decStr = "+" & Me.decStr
            ElseIf pdecDegs = 0 Then
                ' This branch runs when Me.dec is negative but the degrees are zero, so the sign
                ' can only come from the minutes. Format(0, "00") gives "00" and the minutes were
                ' made absolute, so the "-" must be added here. For 0 degrees and -30 minutes,
                ' "00:30" becomes "-00:30". Negative non-zero degrees need nothing, because their
                ' minus sign is already printed.
                Me.decStr = "-" & Me.decStr
            End If

        End Sub

    End Class

#End Region
