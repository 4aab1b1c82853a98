Option Strict Off
Option Explicit On

Partial Public Class ReportData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OldPropertyTaxRow
        Inherits Global.System.Data.DataRow
        
        Private tableOldPropertyTax As OldPropertyTaxDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PropertyID() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.PropertyIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PropertyID' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.PropertyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TaxablePropertyValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TaxablePropertyValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxablePropertyValue' in table 'OldPropertyTax' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TaxablePropertyValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NettTax() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.NettTaxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NettTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.NettTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EducationCess() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.EducationCessColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EducationCess' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.EducationCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ServiceTax() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.ServiceTaxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.ServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FireTax() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.FireTaxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FireTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.FireTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TreeTax() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TreeTaxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TreeTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TreeTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrossTax() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.GrossTaxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrossTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.GrossTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AnnualLettingValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.AnnualLettingValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnnualLettingValue' in table 'OldPropertyTax' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.AnnualLettingValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AnnualRentValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.AnnualRentValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnnualRentValue' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.AnnualRentValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MaintenanceTotal() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.MaintenanceTotalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaintenanceTotal' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.MaintenanceTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalRateableValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TotalRateableValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalRateableValue' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TotalRateableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalOldRateableValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TotalOldRateableValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalOldRateableValue' in table 'OldPropertyTax' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TotalOldRateableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GovtRateableValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.GovtRateableValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GovtRateableValue' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.GovtRateableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalFinalRateableValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TotalFinalRateableValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalFinalRateableValue' in table 'OldPropertyTax' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TotalFinalRateableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalPropertyTax() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TotalPropertyTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPropertyTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TotalPropertyTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalEduCess() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TotalEduCessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalEduCess' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TotalEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalServiceTax() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TotalServiceTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalServiceTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TotalServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalTreeTax() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TotalTreeTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalTreeTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TotalTreeTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalFireTax() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TotalFireTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalFireTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TotalFireTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalGhanKachra() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TotalGhanKachraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalGhanKachra' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TotalGhanKachraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalMalNisaran() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TotalMalNisaranColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalMalNisaran' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TotalMalNisaranColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalFinalTax() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.TotalFinalTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalFinalTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.TotalFinalTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingRV() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.HearingRVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingRV' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.HearingRVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingPropertyTax() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.HearingPropertyTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingPropertyTax' in table 'OldPropertyTax' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.HearingPropertyTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingEduCess() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.HearingEduCessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingEduCess' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.HearingEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingServiceTax() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.HearingServiceTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingServiceTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.HearingServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingTreeTax() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.HearingTreeTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingTreeTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.HearingTreeTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingFireTax() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.HearingFireTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingFireTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.HearingFireTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingGhanKachra() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.HearingGhanKachraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingGhanKachra' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.HearingGhanKachraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingMalNisaran() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.HearingMalNisaranColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingMalNisaran' in table 'OldPropertyTax' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.HearingMalNisaranColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingFinalTax() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.HearingFinalTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingFinalTax' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.HearingFinalTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WardName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.WardNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WardName' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.WardNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CouncilName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.CouncilNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CouncilName' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.CouncilNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DistrictName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOldPropertyTax.DistrictNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistrictName' in table 'OldPropertyTax' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOldPropertyTax.DistrictNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPropertyIDNull() As Boolean
            Return Me.IsNull(Me.tableOldPropertyTax.PropertyIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPropertyIDNull()
            Me(Me.tableOldPropertyTax.PropertyIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTaxablePropertyValueNull() As Boolean
            Return Me.IsNull(Me.tableOldPropertyTax.TaxablePropertyValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTaxablePropertyValueNull()
            Me(Me.tableOldPropertyTax.TaxablePropertyValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNettTaxNull() As Boolean
            Return Me.IsNull(Me.tableOldPropertyTax.NettTaxColumn)
        End Function
        
    End Class
    
End Class
