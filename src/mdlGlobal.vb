' Holds application-wide settings and the property-tax arithmetic: database settings read from the
' application configuration, percentage rates, lookup tables that turn construction class, zone
' and age into a rate per square metre, banded service-tax and education-cess rules, and three
' calculators that fill a PropertyTaxInfo result. The two building calculators call
' GetValuationRateInSqMt for the rate, take a maintenance allowance off the value to get the
' taxable value, and derive each tax from that figure; CalculatePropertyTaxExtension hands service
' tax and cess to GetServiceTax and GetEducationalCess. Amounts are also spelled in words two
' ways: international grouping through the recursive AmountInWords, and Indian lakh/crore grouping
' through RupeesToWord and its three helpers. ReleaseReport frees a report held by a viewer.
Imports System.Configuration

Module mdlGlobal

#Region "Constant data"
    ''' <summary>
    ''' Read once, when the module is first used, from appSettings keys DB_NAME, PASSWORD,
    ''' DATA_SOURCE and USER_NAME; the field names do not all match the keys. A missing key gives
    ''' Nothing, and .ToString() then throws. That makes the module's type initializer fail, so
    ''' every later use of any member of this module fails too.
    ''' </summary>
    Public DB_NAME As String = ConfigurationManager.AppSettings("DB_NAME").ToString()
    Public DB_PASSWORD As String = ConfigurationManager.AppSettings("PASSWORD").ToString()
    Public DATA_SOURCE As String = ConfigurationManager.AppSettings("DATA_SOURCE").ToString()
    Public DB_USER_NAME As String = ConfigurationManager.AppSettings("USER_NAME").ToString()

    ''' <summary>
    ''' Percentages stored as whole numbers. Callers divide them with VB's / operator, which always
    ''' yields a floating result, so 10 / 100 gives 0.1 rather than integer zero.
    ''' </summary>
    Public MAINTENANCE_EXPANSE As Short = 10  '10%
    Public TAX_RATE As Short = 23 '23%
    Public FIRE_TAX_RATE As Short = 2   '2%
    Public TREE_TAX_RATE As Short = 1   '1%
#End Region

#Region "Depriciation rates"
    ''' <summary>
    ''' Returns a depreciation percentage from construction class A to E and age in whole years. The
    ''' branches are tried in order and the first match wins. Every class is 0 up to 5 years, and A
    ''' and B stay 0 up to 10. After that each class rises in steps at 10, 20, 40, 60 and 80 years,
    ''' except that E's last band starts after 40. Example: class C built 30 years ago falls in the
    ''' over 20, up to 40 band and gives 30.
    ''' </summary>
    Public Function GetDepreciation(ByVal ConstructionType As String, ByVal ConstructionYear As Decimal) As Decimal

        Dim Depreciation As Decimal

        Dim PropertyAge As Short = 0

        ' Age is the current calendar year minus ConstructionYear, narrowed to Short.
        ' Convert.ToInt16 rounds a fractional result and throws OverflowException if the
        ' difference falls outside the Short range.
        PropertyAge = Convert.ToInt16(Now.Year - ConstructionYear)

        ' The first band covers all five classes at once. Each later band tests one class, and
        ' their class and age ranges never overlap, so their order among themselves does not
        ' change the result.
        If (ConstructionType = "A" Or ConstructionType = "B" Or ConstructionType = "C" Or ConstructionType = "D" Or ConstructionType = "E") And (PropertyAge > 0 And PropertyAge <= 5) Then
            Depreciation = 0
        ElseIf (ConstructionType = "A" Or ConstructionType = "B") And (PropertyAge > 5 And PropertyAge <= 10) Then

            Depreciation = 0

        ElseIf (ConstructionType = "A" And PropertyAge > 10 And PropertyAge <= 20) Then

            Depreciation = 5

        ElseIf (ConstructionType = "A" And PropertyAge > 20 And PropertyAge <= 40) Then

            Depreciation = 15

        ElseIf (ConstructionType = "A" And PropertyAge > 40 And PropertyAge <= 60) Then

            Depreciation = 25

        ElseIf (ConstructionType = "A" And PropertyAge > 60 And PropertyAge <= 80) Then

            Depreciation = 35

        ElseIf (ConstructionType = "A" And PropertyAge > 80) Then

            Depreciation = 50

        ElseIf (ConstructionType = "B" And PropertyAge > 10 And PropertyAge <= 20) Then

            Depreciation = 10

        ElseIf (ConstructionType = "B" And PropertyAge > 20 And PropertyAge <= 40) Then

            Depreciation = 20

        ElseIf (ConstructionType = "B" And PropertyAge > 40 And PropertyAge <= 60) Then

            Depreciation = 30

        ElseIf (ConstructionType = "B" And PropertyAge > 60 And PropertyAge <= 80) Then

            Depreciation = 50

        ElseIf (ConstructionType = "B" And PropertyAge > 80) Then

            Depreciation = 50

        ElseIf (ConstructionType = "C" And PropertyAge > 5 And PropertyAge <= 10) Then

            Depreciation = 10

        ElseIf (ConstructionType = "C" And PropertyAge > 10 And PropertyAge <= 20) Then

            Depreciation = 15

        ElseIf (ConstructionType = "C" And PropertyAge > 20 And PropertyAge <= 40) Then

            Depreciation = 30

        ElseIf (ConstructionType = "C" And PropertyAge > 40 And PropertyAge <= 60) Then

            Depreciation = 40

        ElseIf (ConstructionType = "C" And PropertyAge > 60 And PropertyAge <= 80) Then

            Depreciation = 60

        ElseIf (ConstructionType = "C" And PropertyAge > 80) Then

            Depreciation = 60

        ElseIf (ConstructionType = "D" And PropertyAge > 5 And PropertyAge <= 10) Then

            Depreciation = 10

        ElseIf (ConstructionType = "D" And PropertyAge > 10 And PropertyAge <= 20) Then

            Depreciation = 20

        ElseIf (ConstructionType = "D" And PropertyAge > 20 And PropertyAge <= 40) Then

            Depreciation = 40

        ElseIf (ConstructionType = "D" And PropertyAge > 40 And PropertyAge <= 60) Then

            Depreciation = 50

        ElseIf (ConstructionType = "D" And PropertyAge > 60 And PropertyAge <= 80) Then

            Depreciation = 60

        ElseIf (ConstructionType = "D" And PropertyAge > 80) Then

            Depreciation = 60

        ElseIf (ConstructionType = "E" And PropertyAge > 5 And PropertyAge <= 10) Then

            Depreciation = 20

        ElseIf (ConstructionType = "E" And PropertyAge > 10 And PropertyAge <= 20) Then

            Depreciation = 30

        ElseIf (ConstructionType = "E" And PropertyAge > 20 And PropertyAge <= 40) Then

            Depreciation = 50

        ElseIf (ConstructionType = "E" And PropertyAge > 40) Then

            Depreciation = 60

        End If

        ' Age 0 (built this year), negative ages and any class other than A to E match no branch,
        ' so Depreciation keeps its default of 0 and that is returned.
        Return Depreciation

    End Function
#End Region

#Region "Latest Valuation rates"

    ''' <summary>
    ''' Gives the same table rate per square foot: the per-square-metre rate times 0.0929, the
    ''' square metres in one square foot. Example: class A, zone 1, age up to 5 gives 130 per square
    ''' metre, so 130 × 0.0929 = 12.077 per square foot. The multiplication runs in Double and the
    ''' result is converted back to Decimal on return.
    ''' </summary>
    Public Function GetValuationRateInSqFt(ByVal ConstructionType As String,
                                           ByVal PropertyType As Short,
                                           ByVal ConstructionYear As String,
                                           ByVal ZoneNumber As Integer) As Decimal
        Return Convert.ToDouble(GetValuationRateInSqMt(ConstructionType, PropertyType, ConstructionYear, ZoneNumber)) * 0.0929
    End Function


    ''' <summary>
    ''' Looks up a rate per square metre from construction class, zone 1 to 5 and age band. The
    ''' bands are 0 to 5, over 5 to 10, over 10 to 20, over 20 to 40, over 40 to 60, over 60 to 80
    ''' and over 80. Classes A to D use the full grid, and OpenLand uses a single rate per zone with
    ''' no age. Example: class B in zone 3, built 2000, is 17 years old, which is the over 10 to 20
    ''' band, so the rate is 60.
    ''' </summary>
    Public Function GetValuationRateInSqMt(ByVal ConstructionType As String,
                                           ByVal PropertyType As Short,
                                           ByVal ConstructionYear As String,
                                           ByVal ZoneNumber As Integer) As Decimal

        ' Age is measured against the fixed year 2017, unlike GetDepreciation, which uses the
        ' current year. The subtraction converts the text year to a number and the result is
        ' stored as text. Each later comparison such as PropertyAge >= 0 converts it back to
        ' Double, so the bands compare numerically. A year that is not numeric raises
        ' InvalidCastException here.
        Dim PropertyAge As String = (2017.0 - ConstructionYear)

        Dim ValuationRate As Decimal


        ' Each class has its own If block rather than one long chain. Every branch tests a single
        ' class, so at most one block can assign. A class with no block (E, for instance) or a
        ' zone outside 1 to 5 leaves ValuationRate at its default of 0. The lowest band starts at
        ' age 0 inclusive, so a building from 2017 is rated, while an age below 0 matches nothing.
        If ConstructionType = "A" And ZoneNumber = 1 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 130

        ElseIf ConstructionType = "A" And ZoneNumber = 2 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 105

        ElseIf ConstructionType = "A" And ZoneNumber = 3 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 80

        ElseIf ConstructionType = "A" And ZoneNumber = 4 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 65

        ElseIf ConstructionType = "A" And ZoneNumber = 5 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 40

        ElseIf ConstructionType = "A" And ZoneNumber = 1 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 130

        ElseIf ConstructionType = "A" And ZoneNumber = 2 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 105

        ElseIf ConstructionType = "A" And ZoneNumber = 3 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 75

        ElseIf ConstructionType = "A" And ZoneNumber = 4 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 60

        ElseIf ConstructionType = "A" And ZoneNumber = 5 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 38

        ElseIf ConstructionType = "A" And ZoneNumber = 1 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 115

        ElseIf ConstructionType = "A" And ZoneNumber = 2 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 95

        ElseIf ConstructionType = "A" And ZoneNumber = 3 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 70

        ElseIf ConstructionType = "A" And ZoneNumber = 4 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 60

        ElseIf ConstructionType = "A" And ZoneNumber = 5 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 35

        ElseIf ConstructionType = "A" And ZoneNumber = 1 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 100

        ElseIf ConstructionType = "A" And ZoneNumber = 2 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 80

        ElseIf ConstructionType = "A" And ZoneNumber = 3 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 60

        ElseIf ConstructionType = "A" And ZoneNumber = 4 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 50

        ElseIf ConstructionType = "A" And ZoneNumber = 5 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 30

        ElseIf ConstructionType = "A" And ZoneNumber = 1 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 95

        ElseIf ConstructionType = "A" And ZoneNumber = 2 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 75

        ElseIf ConstructionType = "A" And ZoneNumber = 3 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 55

        ElseIf ConstructionType = "A" And ZoneNumber = 4 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 45

        ElseIf ConstructionType = "A" And ZoneNumber = 5 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 27

        ElseIf ConstructionType = "A" And ZoneNumber = 1 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 80

        ElseIf ConstructionType = "A" And ZoneNumber = 2 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 65

        ElseIf ConstructionType = "A" And ZoneNumber = 3 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 50

        ElseIf ConstructionType = "A" And ZoneNumber = 4 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 40

        ElseIf ConstructionType = "A" And ZoneNumber = 5 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 25

        ElseIf ConstructionType = "A" And ZoneNumber = 1 And PropertyAge > 80 Then

            ValuationRate = 65

        ElseIf ConstructionType = "A" And ZoneNumber = 2 And PropertyAge > 80 Then

            ValuationRate = 55

        ElseIf ConstructionType = "A" And ZoneNumber = 3 And PropertyAge > 80 Then

            ValuationRate = 40

        ElseIf ConstructionType = "A" And ZoneNumber = 4 And PropertyAge > 80 Then

            ValuationRate = 35

        ElseIf ConstructionType = "A" And ZoneNumber = 5 And PropertyAge > 80 Then

            ValuationRate = 20

        End If

        ' Class B grid with the same band edges as class A and lower figures; zone 1, for example,
        ' falls from 105 when new to 45 after 80 years.
        If ConstructionType = "B" And ZoneNumber = 1 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 105

        ElseIf ConstructionType = "B" And ZoneNumber = 2 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 80

        ElseIf ConstructionType = "B" And ZoneNumber = 3 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 65

        ElseIf ConstructionType = "B" And ZoneNumber = 4 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 55

        ElseIf ConstructionType = "B" And ZoneNumber = 5 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 37

        ElseIf ConstructionType = "B" And ZoneNumber = 1 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 105

        ElseIf ConstructionType = "B" And ZoneNumber = 2 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 80

        ElseIf ConstructionType = "B" And ZoneNumber = 3 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 60

        ElseIf ConstructionType = "B" And ZoneNumber = 4 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 50

        ElseIf ConstructionType = "B" And ZoneNumber = 5 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 33

        ElseIf ConstructionType = "B" And ZoneNumber = 1 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 95

        ElseIf ConstructionType = "B" And ZoneNumber = 2 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 70

        ElseIf ConstructionType = "B" And ZoneNumber = 3 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 60

        ElseIf ConstructionType = "B" And ZoneNumber = 4 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 45

        ElseIf ConstructionType = "B" And ZoneNumber = 5 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 30

        ElseIf ConstructionType = "B" And ZoneNumber = 1 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 80

        ElseIf ConstructionType = "B" And ZoneNumber = 2 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 60

        ElseIf ConstructionType = "B" And ZoneNumber = 3 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 50

        ElseIf ConstructionType = "B" And ZoneNumber = 4 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 40

        ElseIf ConstructionType = "B" And ZoneNumber = 5 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 25

        ElseIf ConstructionType = "B" And ZoneNumber = 1 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 75

        ElseIf ConstructionType = "B" And ZoneNumber = 2 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 55

        ElseIf ConstructionType = "B" And ZoneNumber = 3 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 45

        ElseIf ConstructionType = "B" And ZoneNumber = 4 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 35

        ElseIf ConstructionType = "B" And ZoneNumber = 5 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 23

        ElseIf ConstructionType = "B" And ZoneNumber = 1 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 55

        ElseIf ConstructionType = "B" And ZoneNumber = 2 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 45

        ElseIf ConstructionType = "B" And ZoneNumber = 3 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 35

        ElseIf ConstructionType = "B" And ZoneNumber = 4 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 30

        ElseIf ConstructionType = "B" And ZoneNumber = 5 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 20

        ElseIf ConstructionType = "B" And ZoneNumber = 1 And PropertyAge > 80 Then

            ValuationRate = 45

        ElseIf ConstructionType = "B" And ZoneNumber = 2 And PropertyAge > 80 Then

            ValuationRate = 30

        ElseIf ConstructionType = "B" And ZoneNumber = 3 And PropertyAge > 80 Then

            ValuationRate = 25

        ElseIf ConstructionType = "B" And ZoneNumber = 4 And PropertyAge > 80 Then

            ValuationRate = 20

        ElseIf ConstructionType = "B" And ZoneNumber = 5 And PropertyAge > 80 Then

            ValuationRate = 17

        End If

        ' Class C grid; zone 2, for example, drops 65, 60, 55, 45, 35, 25, 20 across the seven age
        ' bands.
        If ConstructionType = "C" And ZoneNumber = 1 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 95

        ElseIf ConstructionType = "C" And ZoneNumber = 2 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 65

        ElseIf ConstructionType = "C" And ZoneNumber = 3 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 55

        ElseIf ConstructionType = "C" And ZoneNumber = 4 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 45

        ElseIf ConstructionType = "C" And ZoneNumber = 5 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 35

        ElseIf ConstructionType = "C" And ZoneNumber = 1 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 85

        ElseIf ConstructionType = "C" And ZoneNumber = 2 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 60

        ElseIf ConstructionType = "C" And ZoneNumber = 3 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 50

        ElseIf ConstructionType = "C" And ZoneNumber = 4 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 38

        ElseIf ConstructionType = "C" And ZoneNumber = 5 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 30

        ElseIf ConstructionType = "C" And ZoneNumber = 1 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 80

        ElseIf ConstructionType = "C" And ZoneNumber = 2 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 55

        ElseIf ConstructionType = "C" And ZoneNumber = 3 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 45

        ElseIf ConstructionType = "C" And ZoneNumber = 4 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 35

        ElseIf ConstructionType = "C" And ZoneNumber = 5 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 25

        ElseIf ConstructionType = "C" And ZoneNumber = 1 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 65

        ElseIf ConstructionType = "C" And ZoneNumber = 2 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 45

        ElseIf ConstructionType = "C" And ZoneNumber = 3 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 40

        ElseIf ConstructionType = "C" And ZoneNumber = 4 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 30

        ElseIf ConstructionType = "C" And ZoneNumber = 5 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 20

        ElseIf ConstructionType = "C" And ZoneNumber = 1 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 50

        ElseIf ConstructionType = "C" And ZoneNumber = 2 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 35

        ElseIf ConstructionType = "C" And ZoneNumber = 3 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 30

        ElseIf ConstructionType = "C" And ZoneNumber = 4 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 20

        ElseIf ConstructionType = "C" And ZoneNumber = 5 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 15

        ElseIf ConstructionType = "C" And ZoneNumber = 1 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 40

        ElseIf ConstructionType = "C" And ZoneNumber = 2 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 25

        ElseIf ConstructionType = "C" And ZoneNumber = 3 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 20

        ElseIf ConstructionType = "C" And ZoneNumber = 4 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 18

        ElseIf ConstructionType = "C" And ZoneNumber = 5 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 13

        ElseIf ConstructionType = "C" And ZoneNumber = 1 And PropertyAge > 80 Then

            ValuationRate = 25

        ElseIf ConstructionType = "C" And ZoneNumber = 2 And PropertyAge > 80 Then

            ValuationRate = 20

        ElseIf ConstructionType = "C" And ZoneNumber = 3 And PropertyAge > 80 Then

            ValuationRate = 15

        ElseIf ConstructionType = "C" And ZoneNumber = 4 And PropertyAge > 80 Then

            ValuationRate = 13

        ElseIf ConstructionType = "C" And ZoneNumber = 5 And PropertyAge > 80 Then

            ValuationRate = 10

        End If

        ' Class D grid; beyond 60 years the zone 1 to 5 rates are the same in the over 60 to 80
        ' and over 80 bands: 20, 15, 13, 11, 10.
        If ConstructionType = "D" And ZoneNumber = 1 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 65

        ElseIf ConstructionType = "D" And ZoneNumber = 2 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 55

        ElseIf ConstructionType = "D" And ZoneNumber = 3 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 40

        ElseIf ConstructionType = "D" And ZoneNumber = 4 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 30

        ElseIf ConstructionType = "D" And ZoneNumber = 5 And PropertyAge >= 0 And PropertyAge <= 5 Then

            ValuationRate = 20

        ElseIf ConstructionType = "D" And ZoneNumber = 1 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 60

        ElseIf ConstructionType = "D" And ZoneNumber = 2 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 50

        ElseIf ConstructionType = "D" And ZoneNumber = 3 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 40

        ElseIf ConstructionType = "D" And ZoneNumber = 4 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 25

        ElseIf ConstructionType = "D" And ZoneNumber = 5 And PropertyAge > 5 And PropertyAge <= 10 Then

            ValuationRate = 20

        ElseIf ConstructionType = "D" And ZoneNumber = 1 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 50

        ElseIf ConstructionType = "D" And ZoneNumber = 2 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 40

        ElseIf ConstructionType = "D" And ZoneNumber = 3 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 35

        ElseIf ConstructionType = "D" And ZoneNumber = 4 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 20

        ElseIf ConstructionType = "D" And ZoneNumber = 5 And PropertyAge > 10 And PropertyAge <= 20 Then

            ValuationRate = 17

        ElseIf ConstructionType = "D" And ZoneNumber = 1 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 40

        ElseIf ConstructionType = "D" And ZoneNumber = 2 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 35

        ElseIf ConstructionType = "D" And ZoneNumber = 3 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 30

        ElseIf ConstructionType = "D" And ZoneNumber = 4 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 25

        ElseIf ConstructionType = "D" And ZoneNumber = 5 And PropertyAge > 20 And PropertyAge <= 40 Then

            ValuationRate = 15

        ElseIf ConstructionType = "D" And ZoneNumber = 1 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 25

        ElseIf ConstructionType = "D" And ZoneNumber = 2 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 20

        ElseIf ConstructionType = "D" And ZoneNumber = 3 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 15

        ElseIf ConstructionType = "D" And ZoneNumber = 4 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 18

        ElseIf ConstructionType = "D" And ZoneNumber = 5 And PropertyAge > 40 And PropertyAge <= 60 Then

            ValuationRate = 13

        ElseIf ConstructionType = "D" And ZoneNumber = 1 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 20

        ElseIf ConstructionType = "D" And ZoneNumber = 2 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 15

        ElseIf ConstructionType = "D" And ZoneNumber = 3 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 13

        ElseIf ConstructionType = "D" And ZoneNumber = 4 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 11

        ElseIf ConstructionType = "D" And ZoneNumber = 5 And PropertyAge > 60 And PropertyAge <= 80 Then

            ValuationRate = 10

        ElseIf ConstructionType = "D" And ZoneNumber = 1 And PropertyAge > 80 Then

            ValuationRate = 20

        ElseIf ConstructionType = "D" And ZoneNumber = 2 And PropertyAge > 80 Then

            ValuationRate = 15

        ElseIf ConstructionType = "D" And ZoneNumber = 3 And PropertyAge > 80 Then

            ValuationRate = 13

        ElseIf ConstructionType = "D" And ZoneNumber = 4 And PropertyAge > 80 Then

            ValuationRate = 11

        ElseIf ConstructionType = "D" And ZoneNumber = 5 And PropertyAge > 80 Then

            ValuationRate = 10

        End If

        ' OpenLand ignores age, so its rate applies for any ConstructionYear, provided the year
        ' text was numeric for the age step above. Zones 4 and 5 share the rate 6.
        If ConstructionType = "OpenLand" And ZoneNumber = 1 Then

            ValuationRate = 8.5

        ElseIf ConstructionType = "OpenLand" And ZoneNumber = 2 Then

            ValuationRate = 8

        ElseIf ConstructionType = "OpenLand" And ZoneNumber = 3 Then

            ValuationRate = 7

        ElseIf ConstructionType = "OpenLand" And ZoneNumber = 4 Then

            ValuationRate = 6

        ElseIf ConstructionType = "OpenLand" And ZoneNumber = 5 Then

            ValuationRate = 6

        End If


        Return ValuationRate

    End Function

#End Region

#Region "Service tax"

    ''' <summary>
    ''' Banded service tax on a value: the whole value is charged at the rate of the band it falls
    ''' in, not progressively. Bands are over 0 to 150 at 1%, over 150 to 300 at 1.5%, over 300 to
    ''' 3000 at 2%, over 3000 to 6000 at 2.5%, and everything else at 3%. Example: 2000 falls in the
    ''' 2% band, giving 40, and 4000 gives 100. The listed PropertyType codes pay nothing whatever
    ''' the value.
    ''' </summary>
    Public Function GetServiceTax(ByVal PropertyType As Short, ByVal PropertyValue As Decimal) As Decimal

        ' This eight-code list is repeated in GetServiceTaxOld, GetEducationalCess and
        ' CalculatePropertyTaxExtension; a code added or removed here has to be changed in each
        ' place to keep them consistent.
        If PropertyType = 83 Or PropertyType = 78 Or PropertyType = 96 Or
           PropertyType = 98 Or PropertyType = 99 Or PropertyType = 100 Or
           PropertyType = 101 Or PropertyType = 90 Then
            Return 0
        ElseIf PropertyValue > 0 And PropertyValue <= 150 Then
            Return ((PropertyValue * (1 / 100)))
        ElseIf PropertyValue > 150 And PropertyValue <= 300 Then
            Return ((PropertyValue * (1.5 / 100)))
        ElseIf PropertyValue > 300 And PropertyValue <= 3000 Then
            Return ((PropertyValue * (2 / 100)))
        ElseIf PropertyValue > 3000 And PropertyValue <= 6000 Then
            Return ((PropertyValue * (2.5 / 100)))
        Else
            ' The final branch also catches zero and negative values: 0 gives 0, and a negative
            ' value yields a negative tax rather than an error.
            Return ((PropertyValue * (3 / 100)))
        End If

    End Function
#End Region

#Region "Service tax"

    ''' <summary>
    ''' Same bands as GetServiceTax except that nothing is charged up to 149, and the 1.5% band
    ''' starts just above 149 instead of above 150. Example: 149 gives 0 here but 1.49 in
    ''' GetServiceTax; 200 gives 3 in both.
    ''' </summary>
    Public Function GetServiceTaxOld(ByVal PropertyType As Short, ByVal PropertyValue As Decimal) As Decimal

        If PropertyType = 83 Or PropertyType = 78 Or PropertyType = 96 Or
           PropertyType = 98 Or PropertyType = 99 Or PropertyType = 100 Or
           PropertyType = 101 Or PropertyType = 90 Then
            Return 0
        ElseIf PropertyValue > 0 And PropertyValue <= 149 Then
            Return 0
        ElseIf PropertyValue > 149 And PropertyValue <= 300 Then
            Return ((PropertyValue * (1.5 / 100)))
        ElseIf PropertyValue > 300 And PropertyValue <= 3000 Then
            Return ((PropertyValue * (2 / 100)))
        ElseIf PropertyValue > 3000 And PropertyValue <= 6000 Then
            Return ((PropertyValue * (2.5 / 100)))
        Else
            Return ((PropertyValue * (3 / 100)))
        End If

    End Function
#End Region

#Region "Educational tax"


    ''' <summary>
    ''' Education cess as a flat percentage of the whole value, chosen by band and halved for the
    ''' eight listed PropertyType codes. The rates are 4/2% up to 150, 6/3% to 300, 8/4% to 3000,
    ''' 10/5% to 6000 and 12/6% above. Example: 2000 for an unlisted type gives 8% = 160, and for a
    ''' listed type 4% = 80. The band edges match GetServiceTax.
    ''' </summary>
    Public Function GetEducationalCess(ByVal PropertyType As Short, ByVal PropertyValue As Decimal) As Decimal
        Dim educationCess As Decimal = 0
        ' Code 85 is checked before the bands and pays no cess at all, even though it is not in
        ' the reduced-rate list.
        If PropertyType = 85 Then
            Return 0
        End If
        ' A value of 0 or less matches no band, leaving educationCess at 0, so the function
        ' returns 0 instead of throwing.
        If 0 < PropertyValue And PropertyValue <= 150 Then
            If PropertyType = 83 Or PropertyType = 78 Or PropertyType = 96 Or
           PropertyType = 98 Or PropertyType = 99 Or PropertyType = 100 Or
           PropertyType = 101 Or PropertyType = 90 Then
                educationCess = 2
            Else
                educationCess = 4
            End If
        ElseIf 150 < PropertyValue And PropertyValue <= 300 Then
            If PropertyType = 83 Or PropertyType = 78 Or PropertyType = 96 Or
           PropertyType = 98 Or PropertyType = 99 Or PropertyType = 100 Or
           PropertyType = 101 Or PropertyType = 90 Then
                educationCess = 3
            Else
                educationCess = 6
            End If
        ElseIf 300 < PropertyValue And PropertyValue <= 3000 Then
            If PropertyType = 83 Or PropertyType = 78 Or PropertyType = 96 Or
           PropertyType = 98 Or PropertyType = 99 Or PropertyType = 100 Or
           PropertyType = 101 Or PropertyType = 90 Then
                educationCess = 4
            Else
                educationCess = 8
            End If
        ElseIf 3000 < PropertyValue And PropertyValue <= 6000 Then
            If PropertyType = 83 Or PropertyType = 78 Or PropertyType = 96 Or
           PropertyType = 98 Or PropertyType = 99 Or PropertyType = 100 Or
           PropertyType = 101 Or PropertyType = 90 Then
                educationCess = 5
            Else
                educationCess = 10
            End If

        ElseIf 6000 < PropertyValue Then
            If PropertyType = 83 Or PropertyType = 78 Or PropertyType = 96 Or
           PropertyType = 98 Or PropertyType = 99 Or PropertyType = 100 Or
           PropertyType = 101 Or PropertyType = 90 Then
                educationCess = 6
            Else
                educationCess = 12
            End If
        End If
        ' Dividing by the Decimal literal 100D keeps the percentage in Decimal, so 8 becomes
        ' exactly 0.08 with no Double rounding.
        Return PropertyValue * (educationCess / 100D)
    End Function
#End Region

#Region "New Property Type 'SEWAGE TAX' "

    ''' <summary>
    ''' Mutable result record shared by the three calculators. Each creates a fresh instance and
    ''' fills only the fields its path sets, so any other field stays at 0, or Nothing for the text
    ''' field.
    ''' </summary>
    Public Class PropertyTaxInfo

        ''' <summary>
        ''' Square-foot copy of CarpetAreaSqMt (× 10.761); the tax arithmetic uses only the
        ''' square-metre figure.
        ''' </summary>
        Public CarpetAreaSqFt As Decimal
        Public CarpetAreaSqMt As Decimal
        Public ValuationRateSqFt As Decimal
        Public ValuationRateSqMt As Decimal
        Public PropertyValue As Decimal
        Public Depriciation As Decimal
        ''' <summary>
        ''' Value after the maintenance allowance is taken off. Nett tax, service tax, tree tax and
        ''' cess are computed from this figure, while fire tax is a percentage of NettTax instead.
        ''' </summary>
        Public TaxablePropertyValue As Decimal
        Public TaxableRent As Decimal
        Public MaintenanceExpanse As Decimal
        Public NettTax As Decimal
        Public EducationCess As Decimal

        Public ServiceTax As Decimal
        Public TreeTax As Decimal
        Public FireTax As Decimal
        ''' <summary>
        ''' Sum of the component taxes, each rounded to a whole number before adding; none of the
        ''' calculators includes GhanKachra in it.
        ''' </summary>
        Public GrossTax As Decimal
        ''' <summary>
        ''' Flat 1200 in CalculatePropertyTax for codes 84, 69, 71 and 73, otherwise 0; it is
        ''' reported on its own rather than added into GrossTax.
        ''' </summary>
        Public GhanKachra As Decimal
        Public MalNisaran As Decimal
        ''' <summary>
        ''' Set only by CalculatePropertyTaxExtension when Wadhiv is "Normal": the taxable value
        ''' rounded to a whole number.
        ''' </summary>
        Public OldAreaRV As Decimal
        ''' <summary>
        ''' Set only on the "Wadhiv" path of CalculatePropertyTaxExtension, to the area passed in.
        ''' </summary>
        Public WadhivArea As Decimal
        ''' <summary>
        ''' Text, unlike the other results. It holds the rounded taxable value from the "Wadhiv"
        ''' path, converted to a string on assignment, and is Nothing on every other path.
        ''' </summary>
        Public ExtensionRatableValue As String

        '' part II valuation data
        Public PropertyValueAfterDepriciation As Decimal
        Public FinalTaxablePropertyValue As Decimal
        Public FinalNettTax As Decimal
        Public FinalEducationCess As Decimal
        Public FinalServiceTax As Decimal
        Public FinalTreeTax As Decimal
        Public FinalFireTax As Decimal
        Public FinalGrossTax As Decimal
        Public FinalGhanKachra As Decimal
        Public FinalMalNisaran As Decimal

    End Class

    ''' <summary>
    ''' Computes property tax for one floor entry. The rate per square metre comes from the
    ''' valuation table, doubled for some codes, and the value is area × rate × 12. A rent above 1
    ''' replaces that value with rent × 12. From the chosen value it takes a 10% maintenance
    ''' allowance, then charges nett tax at 23%, fire tax at 2% of the nett tax and tree tax at 1%.
    ''' Service tax, cess and the flat GhanKachra depend on the code.
    ''' </summary>
    Public Function CalculatePropertyTax(ByVal PropertyType As Short,
                                         ByVal ConstructionType As String,
                                         ByVal ConstructionYear As Integer,
                                         ByVal OuterArea As Decimal,
                                         ByVal ZoneNumber As Decimal,
                                         ByVal OccupantType As FloorListViewItem.EOccupantType,
                                         ByVal RentAmount As Decimal,
                                         ByVal OldTaxableValue As Decimal) As PropertyTaxInfo

        Dim PropertyInfoObj As PropertyTaxInfo = New PropertyTaxInfo

        '' calculating total carpet area
        Dim carpetArea As Decimal = OuterArea
        PropertyInfoObj.CarpetAreaSqMt = carpetArea

        PropertyInfoObj.CarpetAreaSqFt = (carpetArea * 10.761)

        '' valuation rate
        PropertyInfoObj.ValuationRateSqFt = 0
        ' Types 84, 79, 69, 71 and 73 are rated at twice the table rate: 50 sq m of class A, zone
        ' 1, age 3 goes from 130 to 260 per sq m, so the annual value is 50 × 260 × 12 = 156000.
        If PropertyType = 84 Or PropertyType = 79 Or PropertyType = 69 Or PropertyType = 71 Then
            ' Code 79 is doubled here but is not in the list that triggers service tax and the 12%
            ' cess below, so it is charged at the lower rates on a doubled value.
            PropertyInfoObj.ValuationRateSqMt = 2 * GetValuationRateInSqMt(ConstructionType, PropertyType, ConstructionYear, ZoneNumber)
        ElseIf PropertyType = 73 Then
            PropertyInfoObj.ValuationRateSqMt = 2 * GetValuationRateInSqMt(ConstructionType, PropertyType, ConstructionYear, ZoneNumber)
        Else
            PropertyInfoObj.ValuationRateSqMt = GetValuationRateInSqMt(ConstructionType, PropertyType, ConstructionYear, ZoneNumber)
        End If

        '' property value
        PropertyInfoObj.PropertyValue = (carpetArea * PropertyInfoObj.ValuationRateSqMt) * 12

        '' De-preciation
        PropertyInfoObj.Depriciation = 0

        '' taxable rent
        PropertyInfoObj.TaxableRent = (RentAmount * 12)

        ' Declared without a type, so it is an Object and the arithmetic on it below is
        ' late-bound; it ends up holding either rent × 12 or the table value.
        Dim finalTaxbleValue

        ' Code 85 zeroes the value and the taxes here, but the steps after this block recompute
        ' every tax; the zeros survive only because the value feeding them is now 0. With a rent
        ' above 1, the rent replaces that value and a code-85 entry is taxed on the rent like any
        ' other.
        If PropertyType = 85 Then
            PropertyInfoObj.PropertyValue = 0
            finalTaxbleValue = 0
            PropertyInfoObj.NettTax = 0
            PropertyInfoObj.ServiceTax = 0
            PropertyInfoObj.FireTax = 0
            PropertyInfoObj.TreeTax = 0
            PropertyInfoObj.EducationCess = 0
        End If

        ' Rent wins over the table value whenever it is above 1; a rent of exactly 1, 0 or less
        ' falls back to area × rate × 12. Example: rent 5000 gives 60000, maintenance 6000 and a
        ' taxable value of 54000, whatever the area.
        If RentAmount > 1 Then
            finalTaxbleValue = RentAmount * 12
        Else
            finalTaxbleValue = PropertyInfoObj.PropertyValue
        End If

        '' maintenance expanses
        PropertyInfoObj.MaintenanceExpanse = (finalTaxbleValue * (MAINTENANCE_EXPANSE / 100))

        '' taxable property value
        PropertyInfoObj.TaxablePropertyValue = (finalTaxbleValue - PropertyInfoObj.MaintenanceExpanse)

        '' nett tax
        If PropertyType = 84 Or PropertyType = 69 Or PropertyType = 71 Or PropertyType = 73 Then

            ' For codes 84, 69, 71 and 73: service tax 3% and cess 12% of the taxable value, both
            ' rounded to whole numbers, plus the flat 1200 GhanKachra. Example with taxable 54000:
            ' nett 12420, service 1620, fire 248.4, tree 540, cess 6480.
            PropertyInfoObj.NettTax = (PropertyInfoObj.TaxablePropertyValue * (TAX_RATE / 100))
            PropertyInfoObj.ServiceTax = Math.Round(PropertyInfoObj.TaxablePropertyValue * (3 / 100), 0)
            PropertyInfoObj.FireTax = (PropertyInfoObj.NettTax * (FIRE_TAX_RATE / 100))
            PropertyInfoObj.TreeTax = (PropertyInfoObj.TaxablePropertyValue * (TREE_TAX_RATE / 100))
            PropertyInfoObj.GhanKachra = 1200
            PropertyInfoObj.MalNisaran = 0
            PropertyInfoObj.EducationCess = Math.Round(PropertyInfoObj.TaxablePropertyValue * (12 / 100), 0)

        Else
            ' Every other code pays no service tax and half the cess, 6%. With taxable 54000 that
            ' gives nett 12420, fire 248.4, tree 540 and cess 3240.
            PropertyInfoObj.NettTax = (PropertyInfoObj.TaxablePropertyValue * (TAX_RATE / 100))
            PropertyInfoObj.ServiceTax = 0
            PropertyInfoObj.FireTax = (PropertyInfoObj.NettTax * (FIRE_TAX_RATE / 100))
            PropertyInfoObj.TreeTax = (PropertyInfoObj.TaxablePropertyValue * (TREE_TAX_RATE / 100))
            PropertyInfoObj.EducationCess = Math.Round(PropertyInfoObj.TaxablePropertyValue * (6 / 100), 0)
            PropertyInfoObj.GhanKachra = 0
            PropertyInfoObj.MalNisaran = 0
        End If
        ''total gross tax
        PropertyInfoObj.GrossTax = Math.Round(PropertyInfoObj.NettTax, 0) +
                                    Math.Round(PropertyInfoObj.ServiceTax, 0) +
                                    Math.Round(PropertyInfoObj.TreeTax, 0) +
                                    Math.Round(PropertyInfoObj.EducationCess, 0) +
                                    Math.Round(PropertyInfoObj.MalNisaran, 0) +
                                    Math.Round(PropertyInfoObj.FireTax, 0)

        ' GrossTax was summed from rounded parts, and Math.Round uses banker's rounding, so a part
        ' ending in exactly .5 goes to the even whole number. Worked totals for taxable 54000:
        ' 12420 + 1620 + 540 + 6480 + 0 + 248 = 21308 for the 84 group, and 12420 + 540 + 3240 +
        ' 248 = 16448 otherwise, with the 1200 GhanKachra kept apart.
        Return PropertyInfoObj

    End Function


    ''extension of property
    Public Function CalculatePropertyTaxExtension(ByVal PropertyType As Short,
                                         ByVal ConstructionType As String,
                                         ByVal ConstructionYear As Integer,
                                         ByVal OuterArea As Decimal,
                                         ByVal ZoneNumber As Decimal,
                                         ByVal OccupantType As FloorListViewItem.EOccupantType,
                                         ByVal RentAmount As Decimal,
                                         ByVal OldTaxableValue As Decimal, ByVal Wadhiv As String) As PropertyTaxInfo

        ' Variant of CalculatePropertyTax for an extension. The value has no × 12, the rate is
        ' doubled for every code except the eight listed ones, and the Wadhiv text picks which
        ' field records the taxable value. Only service tax and cess are computed, so GrossTax is
        ' their sum. Example: 50 sq m, class A, zone 1, built 2014, unlisted code: rate 260, value
        ' 13000, maintenance 1300, taxable 11700, service 351, cess 1404, gross 1755.
        Dim PropertyInfoObj As PropertyTaxInfo = New PropertyTaxInfo

        '' calculating total carpet area
        Dim carpetArea As Decimal = OuterArea
        PropertyInfoObj.CarpetAreaSqMt = carpetArea

        PropertyInfoObj.CarpetAreaSqFt = (carpetArea * 10.761)

        '' valuation rate
        PropertyInfoObj.ValuationRateSqFt = 0
        ' The eight listed codes keep the table rate; code 73 and every other code get double.
        ' Example: 50 sq m of class A, zone 1, built 2014 (age 3 against 2017) is rated 130 for a
        ' listed code and 260 otherwise.
        If PropertyType = 83 Or PropertyType = 78 Or PropertyType = 96 Or
           PropertyType = 98 Or PropertyType = 99 Or PropertyType = 100 Or
           PropertyType = 101 Or PropertyType = 90 Then

            PropertyInfoObj.ValuationRateSqMt = GetValuationRateInSqMt(ConstructionType, PropertyType, ConstructionYear, ZoneNumber)

        ElseIf PropertyType = 73 Then
            PropertyInfoObj.ValuationRateSqMt = 2 * GetValuationRateInSqMt(ConstructionType, PropertyType, ConstructionYear, ZoneNumber)
        Else
            PropertyInfoObj.ValuationRateSqMt = 2 * GetValuationRateInSqMt(ConstructionType, PropertyType, ConstructionYear, ZoneNumber)
        End If

        '' property value
        PropertyInfoObj.PropertyValue = (carpetArea * PropertyInfoObj.ValuationRateSqMt)


        '' De-preciation
        PropertyInfoObj.Depriciation = 0

        '' taxable rent
        PropertyInfoObj.TaxableRent = (RentAmount * 12)

        Dim finalTaxbleValue

        ' As in CalculatePropertyTax, code 85 zeroes fields here. Both Wadhiv paths below
        ' recompute PropertyValue from area and rate, so the zero value holds only when Wadhiv is
        ' neither "Normal" nor "Wadhiv".
        If PropertyType = 85 Then
            PropertyInfoObj.PropertyValue = 0
            finalTaxbleValue = 0
            PropertyInfoObj.NettTax = 0
            PropertyInfoObj.ServiceTax = 0
            PropertyInfoObj.FireTax = 0
            PropertyInfoObj.TreeTax = 0
            PropertyInfoObj.EducationCess = 0
        End If

        ' Only "Normal" and "Wadhiv" compute a taxable value. Any other text leaves
        ' TaxablePropertyValue at 0, so service tax, cess and GrossTax all come out 0. The two
        ' paths do the same arithmetic and differ only in where the rounded result is stored:
        ' OldAreaRV, or WadhivArea plus ExtensionRatableValue.
        If Wadhiv = "Normal" Then

            '' property value
            PropertyInfoObj.PropertyValue = (carpetArea * PropertyInfoObj.ValuationRateSqMt)

            '' De-preciation
            PropertyInfoObj.Depriciation = 0

            '' taxable rent
            PropertyInfoObj.TaxableRent = (RentAmount * 12)

            '' maintenance expanses
            If ConstructionType = "OpenLand" Or PropertyType = "90" Then
                ' OpenLand and code 90 get no maintenance allowance, so their taxable value equals
                ' the full value. PropertyType is a Short compared with the text "90", which VB
                ' converts to a number for the comparison.
                PropertyInfoObj.MaintenanceExpanse = 0
            Else
                PropertyInfoObj.MaintenanceExpanse = (PropertyInfoObj.PropertyValue * (MAINTENANCE_EXPANSE / 100))
            End If


            '' taxable property value
            PropertyInfoObj.TaxablePropertyValue = (PropertyInfoObj.PropertyValue - PropertyInfoObj.MaintenanceExpanse)

            '' old area rateable value
            PropertyInfoObj.OldAreaRV = Math.Round(PropertyInfoObj.TaxablePropertyValue, 0)
        ElseIf Wadhiv = "Wadhiv" Then

            PropertyInfoObj.WadhivArea = carpetArea
            '' property value
            PropertyInfoObj.PropertyValue = (carpetArea * PropertyInfoObj.ValuationRateSqMt)

            '' De-preciation
            PropertyInfoObj.Depriciation = 0

            '' taxable rent
            PropertyInfoObj.TaxableRent = (RentAmount * 12)

            '' maintenance expanses
            If ConstructionType = "OpenLand" Or PropertyType = "90" Then
                PropertyInfoObj.MaintenanceExpanse = 0
            Else
                PropertyInfoObj.MaintenanceExpanse = (PropertyInfoObj.PropertyValue * (MAINTENANCE_EXPANSE / 100))
            End If


            '' taxable property value
            PropertyInfoObj.TaxablePropertyValue = (PropertyInfoObj.PropertyValue - PropertyInfoObj.MaintenanceExpanse)

            '' extension area
            PropertyInfoObj.ExtensionRatableValue = Math.Round(PropertyInfoObj.TaxablePropertyValue, 0)

        End If

        finalTaxbleValue = PropertyInfoObj.PropertyValue

        '' service tax
        PropertyInfoObj.ServiceTax = Math.Round(GetServiceTax(PropertyType, PropertyInfoObj.TaxablePropertyValue), 0)

        '' educational cess tax
        PropertyInfoObj.EducationCess = Math.Round(GetEducationalCess(PropertyType, PropertyInfoObj.TaxablePropertyValue), 0)


        ''total gross tax
        PropertyInfoObj.GrossTax = Math.Round(PropertyInfoObj.NettTax, 0) +
                                    Math.Round(PropertyInfoObj.ServiceTax, 0) +
                                    Math.Round(PropertyInfoObj.TreeTax, 0) +
                                    Math.Round(PropertyInfoObj.EducationCess, 0) +
                                    Math.Round(PropertyInfoObj.MalNisaran, 0) +
                                    Math.Round(PropertyInfoObj.FireTax, 0)

        ' NettTax, TreeTax, FireTax and MalNisaran are not computed on this path, so their terms
        ' in GrossTax are 0. Service tax and cess were already rounded when stored, so rounding
        ' them again in the sum changes nothing.
        Return PropertyInfoObj

    End Function

#End Region

#Region "Open plot tax"

    ''' <summary>
    ''' Tax for an open plot from zone and area alone. Zones 1, 2 and 3 are rated 20, 18 and 15 per
    ''' square metre, and any other zone leaves the rate at 0, so every amount comes out 0. Value is
    ''' area × rate with no × 12, less the 10% maintenance allowance. Nett tax (23%) and tree tax
    ''' (1%) follow, and service tax is set to 0. Example: 500 sq m in zone 2 gives value 9000,
    ''' taxable 8100, nett 1863, tree 81, cess 486, gross 2430.
    ''' </summary>
    Public Function CalculatOpenPlotPropertyTax(ByVal ZoneNumber As Decimal, ByVal OpenLandArea As Decimal) As PropertyTaxInfo

        Dim PropertyInfoObj As PropertyTaxInfo = New PropertyTaxInfo

        '' calculating total area
        Dim totalArea As Decimal = OpenLandArea
        PropertyInfoObj.CarpetAreaSqMt = totalArea
        PropertyInfoObj.CarpetAreaSqFt = (totalArea * 10.761) ' conversion for sq mt. to sq ft.

        '' valuation rate
        If ZoneNumber = 1 Then
            PropertyInfoObj.ValuationRateSqMt = 20
        ElseIf ZoneNumber = 2 Then
            PropertyInfoObj.ValuationRateSqMt = 18
        ElseIf ZoneNumber = 3 Then
            PropertyInfoObj.ValuationRateSqMt = 15
        End If
        ' Per-square-foot rate derived with the same 0.0929 factor as GetValuationRateInSqFt, so
        ' zone 1 gives 1.858. It is stored for reporting; the tax below uses only the metre rate.
        PropertyInfoObj.ValuationRateSqFt = (PropertyInfoObj.ValuationRateSqMt * 0.0929)

        '' property value
        PropertyInfoObj.PropertyValue = (totalArea * PropertyInfoObj.ValuationRateSqMt)

        '' maintenance expanses
        PropertyInfoObj.MaintenanceExpanse = (PropertyInfoObj.PropertyValue * (MAINTENANCE_EXPANSE / 100))

        '' taxable property value
        PropertyInfoObj.TaxablePropertyValue = (PropertyInfoObj.PropertyValue - PropertyInfoObj.MaintenanceExpanse)

        '' nett tax
        PropertyInfoObj.NettTax = (PropertyInfoObj.TaxablePropertyValue * (TAX_RATE / 100))

        '' service tax
        PropertyInfoObj.ServiceTax = 0

        '' tree tax
        PropertyInfoObj.TreeTax = (PropertyInfoObj.TaxablePropertyValue * (TREE_TAX_RATE / 100))

        ' Code 83 is on the reduced-rate list in GetEducationalCess, so open plots always get half
        ' cess (8100 gives 6% = 486). The cess is stored unrounded here and rounded only inside
        ' the GrossTax sum.
        PropertyInfoObj.EducationCess = GetEducationalCess(83, PropertyInfoObj.TaxablePropertyValue)
        ' FireTax is not assigned in this function, so its term adds 0, and MalNisaran is not part
        ' of this sum.
        PropertyInfoObj.GrossTax = Math.Round(PropertyInfoObj.NettTax, 0) +
                                   Math.Round(PropertyInfoObj.ServiceTax, 0) +
                                   Math.Round(PropertyInfoObj.FireTax, 0) +
                                   Math.Round(PropertyInfoObj.TreeTax, 0) +
                                    Math.Round(PropertyInfoObj.EducationCess, 0)
        Return PropertyInfoObj

    End Function
#End Region

    ''' <summary>
    ''' Collapses every run of whitespace to a single space and drops leading and trailing
    ''' whitespace. Splitting with an empty separator array splits on all white-space characters,
    ''' and RemoveEmptyEntries discards the empty pieces between adjacent separators. Example: "
    ''' Main   Road " becomes "Main Road". An empty string returns empty, and Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Function StripSpaces(ByVal input As String) As String
        Return String.Join(" ", input.Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries))
    End Function

#Region "Convert Numbers To Words (VB.NET)"

#Region "Amount to Words"

    'Function [AmountInWords] Converts floating/real numbers to their equivalent spelling in words.
    'Input: nAmount - Text value of the amount to be converted.
    '       wAmount - Name of the result (word) variable (You can set this to an existing variable to "append" 
    '                 the result to it)
    '       nSet    - Place-value group of the nAmount (optional, worked out by the function)
    'Output: Returns a string value containing the spelled out words of the number input.
    Public Function [AmountInWords](ByVal nAmount As String, Optional ByVal wAmount As String = Nothing, Optional ByVal nSet As Integer = Nothing) As String
        ' Non-numeric input returns this message text in place of words, so a caller that needs to
        ' detect the failure has to compare against it.
        If Not IsNumeric(nAmount) Then Return "Please enter numeric values only."
        Dim Centavos As String = String.Empty
        ' Everything from the first dot onward is kept aside as the fraction, dot included.
        ' Replace then strips it from nAmount, so "1234.57" becomes "1234" with ".57" held in
        ' Centavos.
        If InStr(nAmount, ".") Then Centavos = nAmount.Substring(nAmount.IndexOf("."))
        nAmount = Replace(nAmount, Centavos, String.Empty)
        Try
            Dim Amount As Long, x As Long, c As Long
            ' CLng throws OverflowException beyond the Long range, and that lands in the Catch
            ' below. A zero or negative whole part takes the Else branch, which only spells a
            ' fraction, so a negative amount such as "-5" produces an empty string.
            Amount = CLng(nAmount)
            If Amount > 0 Then
                'Solve how many set will be needed to convert the whole number of the amount.
                nSet = IIf((Amount.ToString.Trim.Length / 3) > CLng(Amount.ToString.Trim.Length / 3), CLng(Amount.ToString.Trim.Length / 3) + 1, CLng(Amount.ToString.Trim.Length / 3))
                'Initialization
                x = CLng(Left(Amount.ToString.Trim, Amount.ToString.Trim.Length - ((nSet - 1) * 3))) 'ex. Amount = 1,689,945.57 then x = 1
                c = CLng(10 ^ ((nSet - 1) * 3)) 'ex. Amount = 1,689,945.57 then c = 1,000,000
                ' nTeens(0) is never read, because the teen word is used only when the tens digit
                ' is 1 and the units digit is above 0; ten itself comes from nTens(1). nSuffix(1)
                ' is blank because the lowest group carries no suffix.
                Dim nDigit(9) As String, nTens(9) As String, nTeens(9) As String, nSuffix(7) As String
                nDigit(0) = "" : nDigit(1) = "One" : nDigit(2) = "Two" : nDigit(3) = "Three" : nDigit(4) = "Four" : nDigit(5) = "Five" : nDigit(6) = "Six" : nDigit(7) = "Seven" : nDigit(8) = "Eight" : nDigit(9) = "Nine"
                nTeens(0) = "" : nTeens(1) = "Eleven" : nTeens(2) = "Twelve" : nTeens(3) = "Thirteen" : nTeens(4) = "Fourteen" : nTeens(5) = "Fifteen" : nTeens(6) = "Sixteen" : nTeens(7) = "Seventeen" : nTeens(8) = "Eighteen" : nTeens(9) = "Nineteen"
                nTens(0) = "" : nTens(1) = "Ten" : nTens(2) = "Twenty" : nTens(3) = "Thirty" : nTens(4) = "Forty" : nTens(5) = "Fifty" : nTens(6) = "Sixty" : nTens(7) = "Seventy" : nTens(8) = "Eighty" : nTens(9) = "Ninety"
                nSuffix(0) = "" : nSuffix(1) = "" : nSuffix(2) = "Thousand" : nSuffix(3) = "Million" : nSuffix(4) = "Billion" : nSuffix(5) = "Trillion" : nSuffix(6) = "Quadrillion" : nSuffix(7) = "Quintillion"
                'Parsing and spelling
                Amount = x
                ' Spells only the leading group x, split into hundreds, tens and units with
                ' integer division and Mod. Example: x = 234 gives h = 2, t = 3, u = 4, appended
                ' as "Two Hundred Thirty-Four ".
                Dim h As Integer = Amount \ 100
                Amount = Amount Mod 100
                Dim t As Integer = Amount \ 10
                Amount = Amount Mod 10
                Dim u As Integer = Amount \ 1
                If h > 0 Then wAmount = wAmount & nDigit(h) & " Hundred "
                If t > 0 Then
                    If t = 1 And u > 0 Then
                        wAmount = wAmount & nTeens(u) & " "
                    Else
                        wAmount = wAmount & nTens(t) & IIf(u > 0, "-", " ")
                        If u > 0 Then wAmount = wAmount & nDigit(u) & " "
                    End If
                Else
                    If u > 0 Then wAmount = wAmount & nDigit(u) & " "
                End If
                ' The suffix comes from nSet, the count of three-digit groups in the current
                ' number, so 1234 (two groups) gets Thousand. The recursive call then spells the
                ' remainder with its fraction reattached. Because the remainder is reparsed as a
                ' number, a group of all zeros vanishes along with its suffix, so 1000005 spells
                ' One Million Five.
                wAmount = wAmount & nSuffix(nSet) & " "
                'Recursion
                wAmount = AmountInWords(CStr(CLng(nAmount) - (x * c)).Trim & Centavos, wAmount, nSet - 1)
            Else
                ' When the whole part is zero the fraction is moved into nAmount so Val reads it:
                ' "0.57" is spelled as 57 Paisa.
                If Val(nAmount) = 0 Then
                    nAmount += Centavos
                    Centavos = String.Empty
                End If
                ' The paisa part reuses this function on the fraction rounded to two places and
                ' multiplied by 100 (".579" becomes 58). The text passed in already holds "Rupees
                ' And ", so the nested call sees "rupees" and does not add the word again.
                ' Example: "1234.57" ends as "One Thousand Two Hundred Thirty-Four Rupees And
                ' Fifty-Seven Paisa".
                If Math.Round(Val(nAmount), 2) * 100 > 0 Then wAmount = Trim(AmountInWords(Math.Round(Val(nAmount), 2) * 100, Trim(wAmount) & " Rupees And ", 1)) & " Paisa"
            End If
        Catch ex As Exception
            ' Any failure, such as an overflowing amount, shows a modal error box and returns a
            ' marker string instead of rethrowing.
            MessageBox.Show("Error Encountered: " & ex.Message, "Convert Numbers To Words", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return "!#ERROR_ENCOUNTERED"
        End Try

        If IsNothing(wAmount) Then
            wAmount = String.Empty
        Else
            ' "Rupees" is added at the end unless the text already contains it anywhere,
            ' case-insensitively. This is what stops each outer recursion level from adding the
            ' word again. An amount of zero with no fraction leaves wAmount as Nothing and returns
            ' an empty string.
            wAmount = IIf(InStr(wAmount.Trim.ToLower, "rupees"), wAmount.Trim, wAmount.Trim + " Rupees")
        End If
        Return wAmount
    End Function
#End Region

    ''' <summary>
    ''' Spells a number in Indian grouping: the last three digits as hundreds, then pairs of digits
    ''' for thousand, lakh, crore, arab and kharab. The first two decimal places become paisa, and
    ''' the result is framed as "Rupees ... Only". Example: 1234567 gives "Rupees Twelve Lakh Thirty
    ''' Four Thousand Five Hundreds Sixty Seven Only", and 12.5 gives "Rupees Twelve and Fifty Paisa
    ''' Only". The parameter and most locals are untyped Objects, so every string operation is
    ''' late-bound.
    ''' </summary>
    Public Function RupeesToWord(ByVal MyNumber)
        Dim Rupees
        Dim MyCents
        Dim GroupNumber
        Dim m_DollarText As String
        Dim Temp
        Dim DecimalPlace
        ' Only the even slots are filled because GroupNumber advances by 2 for each pair of
        ' digits; the odd slots stay Nothing.
        Dim GroupName(8) 'As String
        GroupName(0) = " Thousand "
        GroupName(2) = " Lakh "
        GroupName(4) = " Crore "
        GroupName(6) = " Arab "
        GroupName(8) = " Kharab "
        ' From here on, any run-time error is skipped and execution continues at the next
        ' statement, so bad input yields partial or empty words rather than an exception.
        On Error Resume Next
        ' Str puts a leading space before a non-negative number, which Trim removes, and it uses a
        ' dot as the decimal separator whatever the culture, which the InStr search below relies
        ' on.
        MyNumber = Trim(Str(MyNumber))
        DecimalPlace = InStr(MyNumber, ".")
        If DecimalPlace > 0 Then
            ' Takes the first two digits after the point, padding a single digit with zeros, so .5
            ' becomes 50 paisa and .567 becomes 56; further digits are cut, not rounded.
            MyCents = Left(Mid(MyNumber, DecimalPlace + 1) & "00", 2)
            m_DollarText = " and " & ConvertTens(MyCents) & " Paisa"
            MyNumber = Trim(Left(MyNumber, DecimalPlace - 1))

        End If
        Dim n2 As String = Right(MyNumber, 2)
        ' One- or two-digit whole parts return at once through ConvertDigit or ConvertTens,
        ' without the grouping loop.
        If Len(MyNumber) > 0 And Len(MyNumber) <= 2 Then
            If Len(n2) = 1 Then
                Dim con As String = ConvertDigit(n2)
                Return "Rupees " & con & m_DollarText & " Only"
            End If
            If Len(n2) = 2 Then
                Dim con As String = ConvertTens(n2)
                Return "Rupees " & con & m_DollarText & " Only"
            End If
        End If
        ' Numbers of three or more digits start from the lowest three, spelled by ConvertHundreds;
        ' the remaining leading digits are then consumed from the right, two at a time.
        Rupees = ConvertHundreds(Right(MyNumber, 3))
        MyNumber = Left(MyNumber, Len(MyNumber) - 3)
        GroupNumber = 0
        Do While MyNumber <> ""
            Temp = Right(MyNumber, 2)
            ' A single leftover digit is the top of the number. It goes in front of the words so
            ' far unless those words are only group names, in which case it is appended after
            ' them. Example: 100000 spells its low three digits and its thousand pair as nothing,
            ' then the single 1 becomes One Lakh.
            If Len(MyNumber) = 1 Then
                If Trim(Rupees) = "Thousand" Or Trim(Rupees) = "Lakh  Thousand" Or Trim(Rupees) = "Lakh" Or Trim(Rupees) = "Crore" Or Trim(Rupees) = "Crore  Lakh  Thousand" Or Trim(Rupees) = "Arab  Crore  Lakh  Thousand" Or Trim(Rupees) = "Arab" Or Trim(Rupees) = "Kharab  Arab  Crore  Lakh  Thousand" Or Trim(Rupees) = "Kharab" Then
                    Rupees = Rupees & ConvertDigit(Temp) & GroupName(GroupNumber)
                    MyNumber = Left(MyNumber, Len(MyNumber) - 1)
                Else
                    Rupees = ConvertDigit(Temp) & GroupName(GroupNumber) & Rupees
                    MyNumber = Left(MyNumber, Len(MyNumber) - 1)
                End If
            Else
                ' When the words so far are only group names, the pair and its group name are
                ' prepended without the empty-pair check made in the other branch.
                If Trim(Rupees) = "Thousand" Or Trim(Rupees) = "Lakh  Thousand" Or Trim(Rupees) = "Lakh" Or Trim(Rupees) = "Crore" Or Trim(Rupees) = "Crore  Lakh  Thousand" Or Trim(Rupees) = "Arab  Crore  Lakh  Thousand" Or Trim(Rupees) = "Arab" Then
                    Rupees = ConvertTens(Temp) & GroupName(GroupNumber) & Rupees
                    MyNumber = Left(MyNumber, Len(MyNumber) - 2)
                Else
                    ' A pair that spells as nothing leaves only a bare group name, which is dropped.
                    If Trim(ConvertTens(Temp) & GroupName(GroupNumber)) = "Thousand" Or Trim(ConvertTens(Temp) & GroupName(GroupNumber)) = "Lakh" Or Trim(ConvertTens(Temp) & GroupName(GroupNumber)) = "Crore" Or Trim(ConvertTens(Temp) & GroupName(GroupNumber)) = "Arab" Then
                        Rupees = Rupees
                        MyNumber = Left(MyNumber, Len(MyNumber) - 2)
                    Else
                        Rupees = ConvertTens(Temp) & GroupName(GroupNumber) & Rupees
                        MyNumber = Left(MyNumber, Len(MyNumber) - 2)
                    End If
                End If
            End If
            ' Each pair moves two slots up GroupName: 0 Thousand, 2 Lakh, 4 Crore, 6 Arab, 8
            ' Kharab.
            GroupNumber = GroupNumber + 2
        Loop
        Return "Rupees " & Rupees & m_DollarText & " Only"
    End Function

    ''' <summary>
    ''' Spells up to three digits, padded on the left with zeros. The hundreds digit gets
    ''' "Hundreds"; then the last two digits go through ConvertTens when the tens digit is not 0,
    ''' and otherwise only the units digit is spelled. Example: "507" gives "Five Hundreds Seven"
    ''' and "45" gives "Forty Five".
    ''' </summary>
    Private Function ConvertHundreds(ByVal MyNumber)
        Dim Result
        ' A zero value exits before anything is assigned, so the function returns Nothing, which
        ' the callers' concatenation and Trim treat as an empty string.
        If Val(MyNumber) = 0 Then Exit Function
        MyNumber = Right("000" & MyNumber, 3)
        If Left(MyNumber, 1) <> "0" Then
            Result = ConvertDigit(Left(MyNumber, 1)) & " Hundreds "
        End If
        If Mid(MyNumber, 2, 1) <> "0" Then
            Result = Result & ConvertTens(Mid(MyNumber, 2))
        Else
            Result = Result & ConvertDigit(Mid(MyNumber, 3))
        End If
        ConvertHundreds = Trim(Result)
    End Function
    ''' <summary>
    ''' Spells a two-character value. A leading 1 selects the teen word for 10 to 19; otherwise the
    ''' tens word, with a trailing space, is followed by ConvertDigit of the last character.
    ''' Example: "07" gives "Seven", "40" gives "Forty " and "00" gives an empty string.
    ''' </summary>
    Private Function ConvertTens(ByVal MyTens)
        Dim Result As String
        If Val(Left(MyTens, 1)) = 1 Then
            Select Case Val(MyTens)
                Case 10 : Result = "Ten"
                Case 11 : Result = "Eleven"
                Case 12 : Result = "Twelve"
                Case 13 : Result = "Thirteen"
                Case 14 : Result = "Fourteen"
                Case 15 : Result = "Fifteen"
                Case 16 : Result = "Sixteen"
                Case 17 : Result = "Seventeen"
                Case 18 : Result = "Eighteen"
                Case 19 : Result = "Nineteen"
                Case Else
            End Select
        Else
            Select Case Val(Left(MyTens, 1))
                Case 2 : Result = "Twenty "
                Case 3 : Result = "Thirty "
                Case 4 : Result = "Forty "
                Case 5 : Result = "Fifty "
                Case 6 : Result = "Sixty "
                Case 7 : Result = "Seventy "
                Case 8 : Result = "Eighty "
                Case 9 : Result = "Ninety "
                Case Else
            End Select
            Result = Result & ConvertDigit(Right(MyTens, 1))
        End If
        ConvertTens = Result
    End Function
    ''' <summary>
    ''' Maps 1 to 9 to their words. 0, text that Val reads as 0, and anything else map to an empty
    ''' string, which is how zero digits disappear from the spelled amount.
    ''' </summary>
    Private Function ConvertDigit(ByVal MyDigit)
        Select Case Val(MyDigit)
            Case 1 : ConvertDigit = "One"
            Case 2 : ConvertDigit = "Two"
            Case 3 : ConvertDigit = "Three"
            Case 4 : ConvertDigit = "Four"
            Case 5 : ConvertDigit = "Five"
            Case 6 : ConvertDigit = "Six"
            Case 7 : ConvertDigit = "Seven"
            Case 8 : ConvertDigit = "Eight"
            Case 9 : ConvertDigit = "Nine"
            Case Else : ConvertDigit = ""
        End Select
    End Function
#End Region

    ''' <summary>Closes and disposes the report a viewer shows, and leaves the viewer empty.</summary>
    Public Sub ReleaseReport(ByVal viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer)
        ' TryCast leaves report as Nothing when the viewer holds nothing or something other than a
        ' ReportDocument, such as a file path; in that case only the viewer is cleared.
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        ' The viewer is detached before the document is closed and disposed, so it is not left
        ' pointing at a disposed report.
        viewer.ReportSource = Nothing
        If report IsNot Nothing Then
            report.Close()
            report.Dispose()
        End If
    End Sub
End Module
