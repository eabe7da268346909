''' <summary>
''' The catalogue a picture is stored under; getImage turns it into the images table's type.
''' </summary>
Public Enum imageType
    messier
    caldwell
    ngc
    ic
    planet
End Enum
