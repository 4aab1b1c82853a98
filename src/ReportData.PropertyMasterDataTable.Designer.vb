Partial Public Class ReportData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PropertyMasterDataTable
        Inherits Global.System.Data.TypedTableBase(Of PropertyMasterRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddPropertyMasterRow( _
                    ByVal parentOldPropertyTaxRowByOldPropertyTax_PropertyMaster As OldPropertyTaxRow,  _
                    ByVal ZoneNo As Integer,  _
                    ByVal NewWardNo As String,  _
                    ByVal NewPropertyNumber As String,  _
                    ByVal OldPropertyNumber As String,  _
                    ByVal OldRatableValue As Integer,  _
                    ByVal OldPropertyTax As Integer,  _
                    ByVal OldArea As Integer,  _
                    ByVal ConstructionYear As Integer,  _
                    ByVal OwnerName As String,  _
                    ByVal TenantName As String,  _
                    ByVal TaxablePropertyValue As Decimal,  _
                    ByVal NettTax As Decimal,  _
                    ByVal EducationCess As Decimal,  _
                    ByVal ServiceTax As Decimal,  _
                    ByVal FireTax As Decimal,  _
                    ByVal TreeTax As Decimal,  _
                    ByVal GrossTax As Decimal,  _
                    ByVal TotalAreaSqMt As String,  _
                    ByVal TotalAreaSqFt As Decimal,  _
                    ByVal OpenLandArea As Decimal,  _
                    ByVal FloorTotalValuation As Decimal,  _
                    ByVal NonRentedFloorsValuation As Decimal,  _
                    ByVal TotalDepriciation As Decimal,  _
                    ByVal TotalRent As Decimal,  _
                    ByVal UsageType As String,  _
                    ByVal ConstructionType As String,  _
                    ByVal ConstructionYears As String,  _
                    ByVal OpenLandAreaSqMt As Decimal,  _
                    ByVal MaintenanceExpanse As String,  _
                    ByVal ValueAfterDepriciation As String,  _
                    ByVal Address As String,  _
                    ByVal ResGross As String,  _
                    ByVal ResEdu As String,  _
                    ByVal ResService As String,  _
                    ByVal ResFire As String,  _
                    ByVal ResTree As String,  _
                    ByVal MapPath As String,  _
                    ByVal PicPath As String,  _
                    ByVal OldWardNo As String,  _
                    ByVal GhanKachra As String,  _
                    ByVal MalNisaran As Decimal,  _
                    ByVal FinalTaxableValue As Decimal,  _
                    ByVal FinalNetTax As String,  _
                    ByVal FinalEduCess As String,  _
                    ByVal FinalServiceTax As String,  _
                    ByVal FinalTreeTax As String,  _
                    ByVal FinalFireTax As String,  _
                    ByVal FinalGhanKachra As String,  _
                    ByVal FinalMalNisaran As String,  _
                    ByVal FinalGrossTax As String,  _
                    ByVal OldTaxableValue As Decimal,  _
                    ByVal ValuationRate As String,  _
                    ByVal OldCarpetArea As String,  _
                    ByVal ThreeTimesRatableValue As Decimal,  _
                    ByVal CarpetArea As Decimal,  _
                    ByVal FlatsNo As String,  _
                    ByVal Legal As String,  _
                    ByVal HouseNo As String,  _
                    ByVal HearingNetTax As String,  _
                    ByVal HearingFrTax As String,  _
                    ByVal HearingTrTax As String,  _
                    ByVal HearingMalNis As String,  _
                    ByVal HearingSrvcTax As String,  _
                    ByVal HearingGhnKachra As String,  _
                    ByVal HearingEduCess As String,  _
                    ByVal HearingGrssTax As String,  _
                    ByVal NewRateableValue As String,  _
                    ByVal WardMarathiName As String,  _
                    ByVal Code As String,  _
                    ByVal ExtensionRatableValue As Decimal,  _
                    ByVal ExtensionArea As Decimal,  _
                    ByVal FinalVEduCess As String,  _
                    ByVal PropertyChange As String,  _
                    ByVal OldAreaTaxableValue As Decimal,  _
                    ByVal NoticeDate As String,  _
                    ByVal Session As String,  _
                    ByVal DistrictName As String,  _
                    ByVal CouncilName As String,  _
                    ByVal InWords As String,  _
                    ByVal BillId As String,  _
                    ByVal BillDate As String,  _
                    ByVal EducationCessPC As String,  _
                    ByVal ServiceTaxPC As String,  _
                    ByVal OpRemark As String,  _
                    ByVal ObjectionOn As String,  _
                    ByVal ApplicationDate As String,  _
                    ByVal ApplicationBy As String,  _
                    ByVal Remark As String,  _
                    ByVal HearingDate As String,  _
                    ByVal HearingTime As String,  _
                    ByVal Longitude As String,  _
                    ByVal Latitude As String,  _
                    ByVal ContactNo As String,  _
                    ByVal ObjectionId As String,  _
                    ByVal ObjTaxableValue As String,  _
                    ByVal ObjNetTax As String,  _
                    ByVal ObjEduCess As String,  _
                    ByVal ObjVEduCess As String,  _
                    ByVal ObjServiceTax As String,  _
                    ByVal ObjTreeTax As String,  _
                    ByVal ObjFireTax As String,  _
                    ByVal ObjGhanKachra As String,  _
                    ByVal ObjGrossTax As String,  _
                    ByVal HearingText As String,  _
                    ByVal ThakbakiPropertyTax As String,  _
                    ByVal ThakbakiEducationTax As String,  _
                    ByVal ThakbakiVEducationTax As String,  _
                    ByVal ThakbakiTreeTax As String,  _
                    ByVal ThakbakiFireTax As String,  _
                    ByVal ThakbakiSwachhtaTax As String,  _
                    ByVal ThakbakiTotalTax As String,  _
                    ByVal GrandPropertyTax As String,  _
                    ByVal GrandEducationTax As String,  _
                    ByVal GrandVEducationTax As String,  _
                    ByVal GrandTreeTax As String,  _
                    ByVal GrandFireTax As String,  _
                    ByVal GrandSwachhtaTax As String,  _
                    ByVal GrandTotalTax As String,  _
                    ByVal ThakbakiServiceTax As String,  _
                    ByVal GrandServiceTax As String,  _
                    ByVal AppealTaxableValue As String,  _
                    ByVal AppealNetTax As String,  _
                    ByVal AppealEduCess As String,  _
                    ByVal AppealVEduCess As String,  _
                    ByVal AppealServiceTax As String,  _
                    ByVal AppealTreeTax As String,  _
                    ByVal AppealFireTax As String,  _
                    ByVal AppealGhanKachra As String,  _
                    ByVal AppealGrossTax As String,  _
                    ByVal PaymentId As String,  _
                    ByVal PaidDate As String,  _
                    ByVal PaidAmount As String,  _
                    ByVal ChequeNo As String,  _
                    ByVal BankName As String,  _
                    ByVal ChequeDate As String,  _
                    ByVal PaymentMd As String,  _
                    ByVal ResiProperty As String,  _
                    ByVal CommProperty As String,  _
                    ByVal OtherProperty As String,  _
                    ByVal UserName As String,  _
                    ByVal Mode As String,  _
                    ByVal FromDate As String,  _
                    ByVal ToDate As String,  _
                    ByVal Shasti As String,  _
                    ByVal PaidNetTax As String,  _
                    ByVal PaidEduCess As String,  _
                    ByVal PaidVEduCess As String,  _
                    ByVal PaidServiceTax As String,  _
                    ByVal PaidTreeTax As String,  _
                    ByVal PaidFireTax As String,  _
                    ByVal PaidGhanKachra As String,  _
                    ByVal PaidGrossTax As String,  _
                    ByVal PaymentOption As String,  _
                    ByVal ReportName As String,  _
                    ByVal GrandThakbakiPropertyTax As String,  _
                    ByVal GrandThakbakiEducationTax As String,  _
                    ByVal GrandThakbakiVEducationTax As String,  _
                    ByVal GrandThakbakiServiceTax As String,  _
                    ByVal GrandThakbakiTreeTax As String,  _
                    ByVal GrandThakbakiFireTax As String,  _
                    ByVal GrandThakbakiSwachhtaTax As String,  _
                    ByVal GrandThakbakiTotalTax As String,  _
                    ByVal AllTotalTax As String,  _
                    ByVal AllTotalPropertyTax As String,  _
                    ByVal AllTotalEducationTax As String,  _
                    ByVal AllTotalVEducationTax As String,  _
                    ByVal AllTotalServiceTax As String,  _
                    ByVal AllTotalTreeTax As String,  _
                    ByVal AllTotalFireTax As String,  _
                    ByVal AllTotalSwachtaTax As String,  _
                    ByVal ThakbakiGhankachraTax As String,  _
                    ByVal GrandGhankachraTax As String,  _
                    ByVal FinalGhanKachraVTax As String,  _
                    ByVal PaidGhanKachraTax As String,  _
                    ByVal AllTotalGhankachraTax As String,  _
                    ByVal GrandThakbakiGhankachraTax As String) As PropertyMasterRow
            Dim rowPropertyMasterRow As PropertyMasterRow = CType(Me.NewRow,PropertyMasterRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, ZoneNo, NewWardNo, NewPropertyNumber, OldPropertyNumber, OldRatableValue, OldPropertyTax, OldArea, ConstructionYear, OwnerName, TenantName, TaxablePropertyValue, NettTax, EducationCess, ServiceTax, FireTax, TreeTax, GrossTax, TotalAreaSqMt, TotalAreaSqFt, OpenLandArea, FloorTotalValuation, NonRentedFloorsValuation, TotalDepriciation, TotalRent, UsageType, ConstructionType, ConstructionYears, OpenLandAreaSqMt, MaintenanceExpanse, ValueAfterDepriciation, Address, ResGross, ResEdu, ResService, ResFire, ResTree, MapPath, PicPath, OldWardNo, GhanKachra, MalNisaran, FinalTaxableValue, FinalNetTax, FinalEduCess, FinalServiceTax, FinalTreeTax, FinalFireTax, FinalGhanKachra, FinalMalNisaran, FinalGrossTax, OldTaxableValue, ValuationRate, OldCarpetArea, ThreeTimesRatableValue, CarpetArea, FlatsNo, Legal, HouseNo, HearingNetTax, HearingFrTax, HearingTrTax, HearingMalNis, HearingSrvcTax, HearingGhnKachra, HearingEduCess, HearingGrssTax, NewRateableValue, WardMarathiName, Code, ExtensionRatableValue, ExtensionArea, FinalVEduCess, PropertyChange, OldAreaTaxableValue, NoticeDate, Session, DistrictName, CouncilName, InWords, BillId, BillDate, EducationCessPC, ServiceTaxPC, OpRemark, ObjectionOn, ApplicationDate, ApplicationBy, Remark, HearingDate, HearingTime, Longitude, Latitude, ContactNo, ObjectionId, ObjTaxableValue, ObjNetTax, ObjEduCess, ObjVEduCess, ObjServiceTax, ObjTreeTax, ObjFireTax, ObjGhanKachra, ObjGrossTax, HearingText, ThakbakiPropertyTax, ThakbakiEducationTax, ThakbakiVEducationTax, ThakbakiTreeTax, ThakbakiFireTax, ThakbakiSwachhtaTax, ThakbakiTotalTax, GrandPropertyTax, GrandEducationTax, GrandVEducationTax, GrandTreeTax, GrandFireTax, GrandSwachhtaTax, GrandTotalTax, ThakbakiServiceTax, GrandServiceTax, AppealTaxableValue, AppealNetTax, AppealEduCess, AppealVEduCess, AppealServiceTax, AppealTreeTax, AppealFireTax, AppealGhanKachra, AppealGrossTax, PaymentId, PaidDate, PaidAmount, ChequeNo, BankName, ChequeDate, PaymentMd, ResiProperty, CommProperty, OtherProperty, UserName, Mode, FromDate, ToDate, Shasti, PaidNetTax, PaidEduCess, PaidVEduCess, PaidServiceTax, PaidTreeTax, PaidFireTax, PaidGhanKachra, PaidGrossTax, PaymentOption, ReportName, GrandThakbakiPropertyTax, GrandThakbakiEducationTax, GrandThakbakiVEducationTax, GrandThakbakiServiceTax, GrandThakbakiTreeTax, GrandThakbakiFireTax, GrandThakbakiSwachhtaTax, GrandThakbakiTotalTax, AllTotalTax, AllTotalPropertyTax, AllTotalEducationTax, AllTotalVEducationTax, AllTotalServiceTax, AllTotalTreeTax, AllTotalFireTax, AllTotalSwachtaTax, ThakbakiGhankachraTax, GrandGhankachraTax, FinalGhanKachraVTax, PaidGhanKachraTax, AllTotalGhankachraTax, GrandThakbakiGhankachraTax}
            If (Not (parentOldPropertyTaxRowByOldPropertyTax_PropertyMaster) Is Nothing) Then
                columnValuesArray(0) = parentOldPropertyTaxRowByOldPropertyTax_PropertyMaster(0)
            End If
            rowPropertyMasterRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPropertyMasterRow)
            Return rowPropertyMasterRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PropertyMasterDataTable = CType(MyBase.Clone,PropertyMasterDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PropertyMasterDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPropertyID = MyBase.Columns("PropertyID")
            Me.columnZoneNo = MyBase.Columns("ZoneNo")
            Me.columnNewWardNo = MyBase.Columns("NewWardNo")
            Me.columnNewPropertyNumber = MyBase.Columns("NewPropertyNumber")
            Me.columnOldPropertyNumber = MyBase.Columns("OldPropertyNumber")
            Me.columnOldRatableValue = MyBase.Columns("OldRatableValue")
            Me.columnOldPropertyTax = MyBase.Columns("OldPropertyTax")
            Me.columnOldArea = MyBase.Columns("OldArea")
            Me.columnConstructionYear = MyBase.Columns("ConstructionYear")
            Me.columnOwnerName = MyBase.Columns("OwnerName")
            Me.columnTenantName = MyBase.Columns("TenantName")
            Me.columnTaxablePropertyValue = MyBase.Columns("TaxablePropertyValue")
            Me.columnNettTax = MyBase.Columns("NettTax")
            Me.columnEducationCess = MyBase.Columns("EducationCess")
            Me.columnServiceTax = MyBase.Columns("ServiceTax")
            Me.columnFireTax = MyBase.Columns("FireTax")
            Me.columnTreeTax = MyBase.Columns("TreeTax")
            Me.columnGrossTax = MyBase.Columns("GrossTax")
            Me.columnTotalAreaSqMt = MyBase.Columns("TotalAreaSqMt")
            Me.columnTotalAreaSqFt = MyBase.Columns("TotalAreaSqFt")
            Me.columnOpenLandArea = MyBase.Columns("OpenLandArea")
            Me.columnFloorTotalValuation = MyBase.Columns("FloorTotalValuation")
            Me.columnNonRentedFloorsValuation = MyBase.Columns("NonRentedFloorsValuation")
            Me.columnTotalDepriciation = MyBase.Columns("TotalDepriciation")
            Me.columnTotalRent = MyBase.Columns("TotalRent")
            Me.columnUsageType = MyBase.Columns("UsageType")
            Me.columnConstructionType = MyBase.Columns("ConstructionType")
            Me.columnConstructionYears = MyBase.Columns("ConstructionYears")
            Me.columnOpenLandAreaSqMt = MyBase.Columns("OpenLandAreaSqMt")
            Me.columnMaintenanceExpanse = MyBase.Columns("MaintenanceExpanse")
            Me.columnValueAfterDepriciation = MyBase.Columns("ValueAfterDepriciation")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnResGross = MyBase.Columns("ResGross")
            Me.columnResEdu = MyBase.Columns("ResEdu")
            Me.columnResService = MyBase.Columns("ResService")
            Me.columnResFire = MyBase.Columns("ResFire")
            Me.columnResTree = MyBase.Columns("ResTree")
            Me.columnMapPath = MyBase.Columns("MapPath")
            Me.columnPicPath = MyBase.Columns("PicPath")
            Me.columnOldWardNo = MyBase.Columns("OldWardNo")
            Me.columnGhanKachra = MyBase.Columns("GhanKachra")
            Me.columnMalNisaran = MyBase.Columns("MalNisaran")
            Me.columnFinalTaxableValue = MyBase.Columns("FinalTaxableValue")
            Me.columnFinalNetTax = MyBase.Columns("FinalNetTax")
            Me.columnFinalEduCess = MyBase.Columns("FinalEduCess")
            Me.columnFinalServiceTax = MyBase.Columns("FinalServiceTax")
            Me.columnFinalTreeTax = MyBase.Columns("FinalTreeTax")
            Me.columnFinalFireTax = MyBase.Columns("FinalFireTax")
            Me.columnFinalGhanKachra = MyBase.Columns("FinalGhanKachra")
            Me.columnFinalMalNisaran = MyBase.Columns("FinalMalNisaran")
            Me.columnFinalGrossTax = MyBase.Columns("FinalGrossTax")
            Me.columnOldTaxableValue = MyBase.Columns("OldTaxableValue")
            Me.columnValuationRate = MyBase.Columns("ValuationRate")
            Me.columnOldCarpetArea = MyBase.Columns("OldCarpetArea")
            Me.columnThreeTimesRatableValue = MyBase.Columns("ThreeTimesRatableValue")
            Me.columnCarpetArea = MyBase.Columns("CarpetArea")
            Me.columnFlatsNo = MyBase.Columns("FlatsNo")
            Me.columnLegal = MyBase.Columns("Legal")
            Me.columnHouseNo = MyBase.Columns("HouseNo")
            Me.columnHearingNetTax = MyBase.Columns("HearingNetTax")
            Me.columnHearingFrTax = MyBase.Columns("HearingFrTax")
            Me.columnHearingTrTax = MyBase.Columns("HearingTrTax")
            Me.columnHearingMalNis = MyBase.Columns("HearingMalNis")
            Me.columnHearingSrvcTax = MyBase.Columns("HearingSrvcTax")
            Me.columnHearingGhnKachra = MyBase.Columns("HearingGhnKachra")
            Me.columnHearingEduCess = MyBase.Columns("HearingEduCess")
            Me.columnHearingGrssTax = MyBase.Columns("HearingGrssTax")
            Me.columnNewRateableValue = MyBase.Columns("NewRateableValue")
            Me.columnWardMarathiName = MyBase.Columns("WardMarathiName")
            Me.columnCode = MyBase.Columns("Code")
            Me.columnExtensionRatableValue = MyBase.Columns("ExtensionRatableValue")
            Me.columnExtensionArea = MyBase.Columns("ExtensionArea")
            Me.columnFinalVEduCess = MyBase.Columns("FinalVEduCess")
            Me.columnPropertyChange = MyBase.Columns("PropertyChange")
            Me.columnOldAreaTaxableValue = MyBase.Columns("OldAreaTaxableValue")
            Me.columnNoticeDate = MyBase.Columns("NoticeDate")
            Me.columnSession = MyBase.Columns("Session")
            Me.columnDistrictName = MyBase.Columns("DistrictName")
            Me.columnCouncilName = MyBase.Columns("CouncilName")
            Me.columnInWords = MyBase.Columns("InWords")
            Me.columnBillId = MyBase.Columns("BillId")
            Me.columnBillDate = MyBase.Columns("BillDate")
            Me.columnEducationCessPC = MyBase.Columns("EducationCessPC")
            Me.columnServiceTaxPC = MyBase.Columns("ServiceTaxPC")
            Me.columnOpRemark = MyBase.Columns("OpRemark")
            Me.columnObjectionOn = MyBase.Columns("ObjectionOn")
            Me.columnApplicationDate = MyBase.Columns("ApplicationDate")
            Me.columnApplicationBy = MyBase.Columns("ApplicationBy")
            Me.columnRemark = MyBase.Columns("Remark")
            Me.columnHearingDate = MyBase.Columns("HearingDate")
            Me.columnHearingTime = MyBase.Columns("HearingTime")
            Me.columnLongitude = MyBase.Columns("Longitude")
            Me.columnLatitude = MyBase.Columns("Latitude")
            Me.columnContactNo = MyBase.Columns("ContactNo")
            Me.columnObjectionId = MyBase.Columns("ObjectionId")
            Me.columnObjTaxableValue = MyBase.Columns("ObjTaxableValue")
            Me.columnObjNetTax = MyBase.Columns("ObjNetTax")
            Me.columnObjEduCess = MyBase.Columns("ObjEduCess")
            Me.columnObjVEduCess = MyBase.Columns("ObjVEduCess")
            Me.columnObjServiceTax = MyBase.Columns("ObjServiceTax")
            Me.columnObjTreeTax = MyBase.Columns("ObjTreeTax")
            Me.columnObjFireTax = MyBase.Columns("ObjFireTax")
            Me.columnObjGhanKachra = MyBase.Columns("ObjGhanKachra")
            Me.columnObjGrossTax = MyBase.Columns("ObjGrossTax")
            Me.columnHearingText = MyBase.Columns("HearingText")
            Me.columnThakbakiPropertyTax = MyBase.Columns("ThakbakiPropertyTax")
            Me.columnThakbakiEducationTax = MyBase.Columns("ThakbakiEducationTax")
            Me.columnThakbakiVEducationTax = MyBase.Columns("ThakbakiVEducationTax")
            Me.columnThakbakiTreeTax = MyBase.Columns("ThakbakiTreeTax")
            Me.columnThakbakiFireTax = MyBase.Columns("ThakbakiFireTax")
            Me.columnThakbakiSwachhtaTax = MyBase.Columns("ThakbakiSwachhtaTax")
            Me.columnThakbakiTotalTax = MyBase.Columns("ThakbakiTotalTax")
            Me.columnGrandPropertyTax = MyBase.Columns("GrandPropertyTax")
            Me.columnGrandEducationTax = MyBase.Columns("GrandEducationTax")
            Me.columnGrandVEducationTax = MyBase.Columns("GrandVEducationTax")
            Me.columnGrandTreeTax = MyBase.Columns("GrandTreeTax")
            Me.columnGrandFireTax = MyBase.Columns("GrandFireTax")
            Me.columnGrandSwachhtaTax = MyBase.Columns("GrandSwachhtaTax")
            Me.columnGrandTotalTax = MyBase.Columns("GrandTotalTax")
            Me.columnThakbakiServiceTax = MyBase.Columns("ThakbakiServiceTax")
            Me.columnGrandServiceTax = MyBase.Columns("GrandServiceTax")
            Me.columnAppealTaxableValue = MyBase.Columns("AppealTaxableValue")
            Me.columnAppealNetTax = MyBase.Columns("AppealNetTax")
            Me.columnAppealEduCess = MyBase.Columns("AppealEduCess")
            Me.columnAppealVEduCess = MyBase.Columns("AppealVEduCess")
            Me.columnAppealServiceTax = MyBase.Columns("AppealServiceTax")
            Me.columnAppealTreeTax = MyBase.Columns("AppealTreeTax")
            Me.columnAppealFireTax = MyBase.Columns("AppealFireTax")
            Me.columnAppealGhanKachra = MyBase.Columns("AppealGhanKachra")
            Me.columnAppealGrossTax = MyBase.Columns("AppealGrossTax")
            Me.columnPaymentId = MyBase.Columns("PaymentId")
            Me.columnPaidDate = MyBase.Columns("PaidDate")
            Me.columnPaidAmount = MyBase.Columns("PaidAmount")
            Me.columnChequeNo = MyBase.Columns("ChequeNo")
            Me.columnBankName = MyBase.Columns("BankName")
            Me.columnChequeDate = MyBase.Columns("ChequeDate")
            Me.columnPaymentMd = MyBase.Columns("PaymentMd")
            Me.columnResiProperty = MyBase.Columns("ResiProperty")
            Me.columnCommProperty = MyBase.Columns("CommProperty")
            Me.columnOtherProperty = MyBase.Columns("OtherProperty")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnMode = MyBase.Columns("Mode")
            Me.columnFromDate = MyBase.Columns("FromDate")
            Me.columnToDate = MyBase.Columns("ToDate")
            Me.columnShasti = MyBase.Columns("Shasti")
            Me.columnPaidNetTax = MyBase.Columns("PaidNetTax")
            Me.columnPaidEduCess = MyBase.Columns("PaidEduCess")
            Me.columnPaidVEduCess = MyBase.Columns("PaidVEduCess")
            Me.columnPaidServiceTax = MyBase.Columns("PaidServiceTax")
            Me.columnPaidTreeTax = MyBase.Columns("PaidTreeTax")
            Me.columnPaidFireTax = MyBase.Columns("PaidFireTax")
            Me.columnPaidGhanKachra = MyBase.Columns("PaidGhanKachra")
            Me.columnPaidGrossTax = MyBase.Columns("PaidGrossTax")
            Me.columnPaymentOption = MyBase.Columns("PaymentOption")
            Me.columnReportName = MyBase.Columns("ReportName")
            Me.columnGrandThakbakiPropertyTax = MyBase.Columns("GrandThakbakiPropertyTax")
            Me.columnGrandThakbakiEducationTax = MyBase.Columns("GrandThakbakiEducationTax")
            Me.columnGrandThakbakiVEducationTax = MyBase.Columns("GrandThakbakiVEducationTax")
            Me.columnGrandThakbakiServiceTax = MyBase.Columns("GrandThakbakiServiceTax")
            Me.columnGrandThakbakiTreeTax = MyBase.Columns("GrandThakbakiTreeTax")
            Me.columnGrandThakbakiFireTax = MyBase.Columns("GrandThakbakiFireTax")
            Me.columnGrandThakbakiSwachhtaTax = MyBase.Columns("GrandThakbakiSwachhtaTax")
            Me.columnGrandThakbakiTotalTax = MyBase.Columns("GrandThakbakiTotalTax")
            Me.columnAllTotalTax = MyBase.Columns("AllTotalTax")
            Me.columnAllTotalPropertyTax = MyBase.Columns("AllTotalPropertyTax")
            Me.columnAllTotalEducationTax = MyBase.Columns("AllTotalEducationTax")
            Me.columnAllTotalVEducationTax = MyBase.Columns("AllTotalVEducationTax")
            Me.columnAllTotalServiceTax = MyBase.Columns("AllTotalServiceTax")
            Me.columnAllTotalTreeTax = MyBase.Columns("AllTotalTreeTax")
            Me.columnAllTotalFireTax = MyBase.Columns("AllTotalFireTax")
            Me.columnAllTotalSwachtaTax = MyBase.Columns("AllTotalSwachtaTax")
            Me.columnThakbakiGhankachraTax = MyBase.Columns("ThakbakiGhankachraTax")
            Me.columnGrandGhankachraTax = MyBase.Columns("GrandGhankachraTax")
            Me.columnFinalGhanKachraVTax = MyBase.Columns("FinalGhanKachraVTax")
            Me.columnPaidGhanKachraTax = MyBase.Columns("PaidGhanKachraTax")
            Me.columnAllTotalGhankachraTax = MyBase.Columns("AllTotalGhankachraTax")
            Me.columnGrandThakbakiGhankachraTax = MyBase.Columns("GrandThakbakiGhankachraTax")
        End Sub
        
    End Class
    
End Class
