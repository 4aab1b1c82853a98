Option Strict Off
Option Explicit On

Partial Public Class ReportData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PropertyMasterRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingText() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HearingTextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingText' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HearingTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ThakbakiPropertyTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ThakbakiPropertyTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThakbakiPropertyTax' in table 'PropertyMaster' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ThakbakiPropertyTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ThakbakiEducationTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ThakbakiEducationTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThakbakiEducationTax' in table 'PropertyMaster' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ThakbakiEducationTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ThakbakiVEducationTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ThakbakiVEducationTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThakbakiVEducationTax' in table 'PropertyMaster' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ThakbakiVEducationTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ThakbakiTreeTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ThakbakiTreeTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThakbakiTreeTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ThakbakiTreeTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ThakbakiFireTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ThakbakiFireTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThakbakiFireTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ThakbakiFireTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ThakbakiSwachhtaTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ThakbakiSwachhtaTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThakbakiSwachhtaTax' in table 'PropertyMaster' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ThakbakiSwachhtaTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ThakbakiTotalTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ThakbakiTotalTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThakbakiTotalTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ThakbakiTotalTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandPropertyTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandPropertyTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandPropertyTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandPropertyTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandEducationTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandEducationTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandEducationTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandEducationTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandVEducationTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandVEducationTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandVEducationTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandVEducationTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandTreeTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandTreeTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandTreeTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandTreeTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandFireTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandFireTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandFireTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandFireTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandSwachhtaTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandSwachhtaTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandSwachhtaTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandSwachhtaTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandTotalTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandTotalTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandTotalTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandTotalTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ThakbakiServiceTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ThakbakiServiceTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThakbakiServiceTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ThakbakiServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrandServiceTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.GrandServiceTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandServiceTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.GrandServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AppealTaxableValue() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AppealTaxableValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppealTaxableValue' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AppealTaxableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AppealNetTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AppealNetTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppealNetTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AppealNetTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AppealEduCess() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AppealEduCessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppealEduCess' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AppealEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AppealVEduCess() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AppealVEduCessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppealVEduCess' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AppealVEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AppealServiceTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AppealServiceTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppealServiceTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AppealServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AppealTreeTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AppealTreeTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppealTreeTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AppealTreeTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AppealFireTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AppealFireTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppealFireTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AppealFireTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AppealGhanKachra() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AppealGhanKachraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppealGhanKachra' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AppealGhanKachraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AppealGrossTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.AppealGrossTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppealGrossTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.AppealGrossTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaymentId() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaymentIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentId' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaymentIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaidDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaidDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidDate' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaidDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaidAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaidAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidAmount' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaidAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ChequeNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ChequeNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNo' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ChequeNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BankName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.BankNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankName' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.BankNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ChequeDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ChequeDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeDate' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ChequeDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaymentMd() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PaymentMdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentMd' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PaymentMdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ResiProperty() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ResiPropertyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResiProperty' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ResiPropertyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CommProperty() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.CommPropertyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommProperty' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.CommPropertyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OtherProperty() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.OtherPropertyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherProperty' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.OtherPropertyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UserName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.UserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserName' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.UserNameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
