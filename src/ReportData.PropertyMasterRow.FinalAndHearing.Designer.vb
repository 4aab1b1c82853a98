Option Strict Off
Option Explicit On

Partial Public Class ReportData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PropertyMasterRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MaintenanceExpanse() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.MaintenanceExpanseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaintenanceExpanse' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.MaintenanceExpanseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValueAfterDepriciation() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ValueAfterDepriciationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValueAfterDepriciation' in table 'PropertyMaster' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ValueAfterDepriciationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ResGross() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ResGrossColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResGross' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ResGrossColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ResEdu() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ResEduColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResEdu' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ResEduColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ResService() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ResServiceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResService' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ResServiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ResFire() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ResFireColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResFire' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ResFireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ResTree() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ResTreeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResTree' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ResTreeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MapPath() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.MapPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MapPath' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.MapPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PicPath() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PicPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PicPath' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PicPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OldWardNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.OldWardNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OldWardNo' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.OldWardNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GhanKachra() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GhanKachraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GhanKachra' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GhanKachraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MalNisaran() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.MalNisaranColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MalNisaran' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.MalNisaranColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FinalTaxableValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FinalTaxableValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalTaxableValue' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FinalTaxableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FinalNetTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FinalNetTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalNetTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FinalNetTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FinalEduCess() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FinalEduCessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalEduCess' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FinalEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FinalServiceTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FinalServiceTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalServiceTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FinalServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FinalTreeTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FinalTreeTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalTreeTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FinalTreeTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FinalFireTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FinalFireTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalFireTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FinalFireTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FinalGhanKachra() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FinalGhanKachraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalGhanKachra' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FinalGhanKachraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FinalMalNisaran() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FinalMalNisaranColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalMalNisaran' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FinalMalNisaranColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FinalGrossTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FinalGrossTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalGrossTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FinalGrossTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OldTaxableValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.OldTaxableValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OldTaxableValue' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.OldTaxableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValuationRate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ValuationRateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValuationRate' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ValuationRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OldCarpetArea() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.OldCarpetAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OldCarpetArea' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.OldCarpetAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ThreeTimesRatableValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ThreeTimesRatableValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThreeTimesRatableValue' in table 'PropertyMaster' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ThreeTimesRatableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CarpetArea() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.CarpetAreaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CarpetArea' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.CarpetAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FlatsNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FlatsNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FlatsNo' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FlatsNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Legal() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.LegalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Legal' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.LegalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HouseNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HouseNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseNo' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HouseNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingNetTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HearingNetTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingNetTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HearingNetTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingFrTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HearingFrTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingFrTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HearingFrTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingTrTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HearingTrTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingTrTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HearingTrTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingMalNis() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HearingMalNisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingMalNis' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HearingMalNisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingSrvcTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HearingSrvcTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingSrvcTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HearingSrvcTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingGhnKachra() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HearingGhnKachraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingGhnKachra' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HearingGhnKachraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingEduCess() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HearingEduCessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingEduCess' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HearingEduCessColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
