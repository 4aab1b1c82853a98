Option Strict Off
Option Explicit On

Partial Public Class ReportData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PropertyMasterRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Mode() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ModeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mode' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FromDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FromDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FromDate' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FromDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ToDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ToDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ToDate' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ToDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Shasti() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ShastiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Shasti' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ShastiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaidNetTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaidNetTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidNetTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaidNetTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaidEduCess() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaidEduCessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidEduCess' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaidEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaidVEduCess() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaidVEduCessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidVEduCess' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaidVEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaidServiceTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaidServiceTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidServiceTax' in table 'PropertyMaster' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaidServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaidTreeTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaidTreeTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidTreeTax' in table 'PropertyMaster' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaidTreeTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaidFireTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaidFireTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidFireTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaidFireTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaidGhanKachra() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaidGhanKachraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidGhanKachra' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaidGhanKachraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaidGrossTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaidGrossTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidGrossTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaidGrossTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaymentOption() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaymentOptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentOption' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaymentOptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ReportName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ReportNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportName' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ReportNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandThakbakiPropertyTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandThakbakiPropertyTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandThakbakiPropertyTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandThakbakiPropertyTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandThakbakiEducationTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandThakbakiEducationTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandThakbakiEducationTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandThakbakiEducationTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandThakbakiVEducationTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandThakbakiVEducationTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandThakbakiVEducationTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandThakbakiVEducationTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandThakbakiServiceTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandThakbakiServiceTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandThakbakiServiceTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandThakbakiServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandThakbakiTreeTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandThakbakiTreeTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandThakbakiTreeTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandThakbakiTreeTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandThakbakiFireTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandThakbakiFireTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandThakbakiFireTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandThakbakiFireTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandThakbakiSwachhtaTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandThakbakiSwachhtaTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandThakbakiSwachhtaTax' in table 'PropertyMaster' is DBNull" & _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandThakbakiSwachhtaTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandThakbakiTotalTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandThakbakiTotalTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandThakbakiTotalTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandThakbakiTotalTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AllTotalTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AllTotalTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AllTotalTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AllTotalTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AllTotalPropertyTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AllTotalPropertyTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AllTotalPropertyTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AllTotalPropertyTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AllTotalEducationTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AllTotalEducationTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AllTotalEducationTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AllTotalEducationTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AllTotalVEducationTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AllTotalVEducationTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AllTotalVEducationTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AllTotalVEducationTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AllTotalServiceTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AllTotalServiceTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AllTotalServiceTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AllTotalServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AllTotalTreeTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AllTotalTreeTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AllTotalTreeTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AllTotalTreeTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AllTotalFireTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AllTotalFireTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AllTotalFireTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AllTotalFireTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AllTotalSwachtaTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AllTotalSwachtaTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AllTotalSwachtaTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AllTotalSwachtaTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ThakbakiGhankachraTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ThakbakiGhankachraTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThakbakiGhankachraTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ThakbakiGhankachraTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandGhankachraTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandGhankachraTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandGhankachraTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandGhankachraTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FinalGhanKachraVTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FinalGhanKachraVTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalGhanKachraVTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FinalGhanKachraVTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaidGhanKachraTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaidGhanKachraTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidGhanKachraTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaidGhanKachraTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AllTotalGhankachraTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AllTotalGhankachraTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AllTotalGhankachraTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AllTotalGhankachraTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandThakbakiGhankachraTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandThakbakiGhankachraTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandThakbakiGhankachraTax' in table 'PropertyMaster' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandThakbakiGhankachraTaxColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
