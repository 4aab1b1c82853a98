' A ListViewItem that also carries one floor's details: floor number, usage, construction type and
' year, area, occupancy, rent and two free-text fields. Usage and construction type are enums
' whose values are single character codes. FloorName derives a display label from the floor
' number. The properties only store values and none of them changes the item's Text or SubItems,
' so displayed text must be set separately.
Imports System.Windows.Forms

Public Class FloorListViewItem
    Inherits ListViewItem

    ''' <summary>
    ''' Each value is the character code of one character, so ChrW of a value gives back its code
    ''' letter; for example, Residential = Asc("S") = 83. UC through Gurudwara use the consecutive
    ''' codes 91 to 107 ([ through k).
    ''' </summary>
    Public Enum EUsageType
        Residential = Asc("S")
        Shop = Asc("T")
        OpenPlot = Asc("Z")
        Office = Asc("O")
        Temple = Asc("U")
        Hotel = Asc("H")
        GovtInst = Asc("G")
        Educational = Asc("E")
        NoUses = Asc("N")
        Hospital = Asc("D")
        WeedingHall = Asc("M")
        Industrial = Asc("I")
        Bank = Asc("B")
        NagarParishad = Asc("X")
        Hostel = Asc("Y")
        UC = Asc("[")
        Godown = Asc("\")
        MobileTower = Asc("]")
        Tower = Asc("^")
        Garage = Asc("_")
        PumpHouse = Asc("`")
        Parking = Asc("a")
        Gotha = Asc("b")
        OpenTerrace = Asc("c")
        Toilet = Asc("d")
        MeterRoom = Asc("e")
        Cemetry = Asc("f")
        MSArea = Asc("g")
        Church = Asc("h")
        Mosque = Asc("i")
        BuddhVihar = Asc("j")
        Gurudwara = Asc("k")
    End Enum

    ''' <summary>
    ''' Default numbering gives Self = 0 and Rendted = 1, so a new item starts as Self.
    ''' </summary>
    Public Enum EOccupantType
        Self
        Rendted
    End Enum

    ''' <summary>
    ''' A through D map to codes 65 to 68, and OpenLand maps to Asc("E") = 69.
    ''' </summary>
    Public Enum EConstructionType
        A = Asc("A")
        B = Asc("B")
        C = Asc("C")
        D = Asc("D")
        OpenLand = Asc("E")
    End Enum

    Private _FloorNumber As Short
    Public Property FloorNumber() As Short
        Get
            Return Me._FloorNumber
        End Get
        Set(ByVal value As Short)
            Me._FloorNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Computed on each read from _FloorNumber. 0 gives "Gr", 1 through 10 give fixed Devanagari
    ''' labels, and any other number, such as 11 or -1, gives "Unknown".
    ''' </summary>
    Public ReadOnly Property FloorName() As String
        Get
            Dim FName As String = "Unknown"
            Select Case Me._FloorNumber
                Case 0
                    FName = "Gr"
                Case 1
                    FName = "बेसमेंट"
                Case 2
                    FName = "तळ मजला"
                Case 3
                    FName = "पहिला मजला"
                Case 4
                    FName = "दुसरा मजला"
                Case 5
                    FName = "तिसरा मजला"
                Case 6
                    FName = "चौथा मजला"
                Case 7
                    FName = "पाचवा मजला"
                Case 8
                    FName = "सहवा मजला "
                Case 9
                    FName = "सातवा मजला"
                Case 10
                    FName = "आठवा मजला"
            End Select
            Return FName
        End Get
    End Property

    ''' <summary>
    ''' Defaults to 0, which matches no EUsageType member, until Usage is set.
    ''' </summary>
    Private _Usage As EUsageType
    Public Property Usage() As EUsageType
        Get
            Return Me._Usage
        End Get
        Set(ByVal value As EUsageType)
            Me._Usage = value
        End Set
    End Property

    Private _OuterArea As Decimal
    Public Property OuterArea() As Decimal
        Get
            Return Me._OuterArea
        End Get
        Set(ByVal value As Decimal)
            Me._OuterArea = value
        End Set
    End Property

    Private _ConstructionYear As Integer
    Public Property ConstructionYear() As Integer
        Get
            Return Me._ConstructionYear
        End Get
        Set(ByVal value As Integer)
            Me._ConstructionYear = value
        End Set
    End Property

    ''' <summary>
    ''' Legal and Wadhiv start as Nothing and accept any text; nothing here checks their content.
    ''' </summary>
    Private _Legal As String
    Public Property Legal() As String
        Get
            Return Me._Legal
        End Get
        Set(ByVal value As String)
            Me._Legal = value
        End Set
    End Property

    Private _Wadhiv As String
    Public Property Wadhiv() As String
        Get
            Return Me._Wadhiv
        End Get
        Set(ByVal value As String)
            Me._Wadhiv = value
        End Set
    End Property

    Private _OccupantType As EOccupantType
    Public Property OccupantType() As EOccupantType
        Get
            Return Me._OccupantType
        End Get
        Set(ByVal value As EOccupantType)
            Me._OccupantType = value
        End Set
    End Property

    ''' <summary>
    ''' Also defaults to 0, which is outside EConstructionType's members.
    ''' </summary>
    Private _ConstructionType As EConstructionType
    Public Property ConstructionType() As EConstructionType
        Get
            Return Me._ConstructionType
        End Get
        Set(ByVal value As EConstructionType)
            Me._ConstructionType = value
        End Set
    End Property

    ''' <summary>
    ''' RentAmount is stored independently of OccupantType; nothing here ties a rent to the Rendted
    ''' type.
    ''' </summary>
    Private _RentAmount As Decimal
    Public Property RentAmount() As Decimal
        Get
            Return Me._RentAmount
        End Get
        Set(ByVal value As Decimal)
            Me._RentAmount = value
        End Set
    End Property
End Class
