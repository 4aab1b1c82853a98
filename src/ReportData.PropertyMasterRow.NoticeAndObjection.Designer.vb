Partial Public Class ReportData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PropertyMasterRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingGrssTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HearingGrssTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingGrssTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HearingGrssTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NewRateableValue() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.NewRateableValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NewRateableValue' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.NewRateableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WardMarathiName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.WardMarathiNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WardMarathiName' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.WardMarathiNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.CodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExtensionRatableValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ExtensionRatableValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExtensionRatableValue' in table 'PropertyMaster' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ExtensionRatableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExtensionArea() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ExtensionAreaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExtensionArea' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ExtensionAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FinalVEduCess() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.FinalVEduCessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalVEduCess' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.FinalVEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PropertyChange() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.PropertyChangeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PropertyChange' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.PropertyChangeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OldAreaTaxableValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.OldAreaTaxableValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OldAreaTaxableValue' in table 'PropertyMaster' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.OldAreaTaxableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NoticeDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.NoticeDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NoticeDate' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.NoticeDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Session() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.SessionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Session' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.SessionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DistrictName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.DistrictNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistrictName' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.DistrictNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CouncilName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.CouncilNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CouncilName' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.CouncilNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InWords() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.InWordsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InWords' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.InWordsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BillId() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.BillIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillId' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.BillIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BillDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.BillDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.BillDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EducationCessPC() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.EducationCessPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EducationCessPC' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.EducationCessPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ServiceTaxPC() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ServiceTaxPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceTaxPC' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ServiceTaxPCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OpRemark() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.OpRemarkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OpRemark' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.OpRemarkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjectionOn() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ObjectionOnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjectionOn' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ObjectionOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ApplicationDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ApplicationDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApplicationDate' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ApplicationDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ApplicationBy() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ApplicationByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApplicationBy' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ApplicationByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Remark() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.RemarkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remark' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.RemarkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HearingDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingDate' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HearingDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HearingTime() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.HearingTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HearingTime' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.HearingTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Longitude() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.LongitudeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Longitude' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.LongitudeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Latitude() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.LatitudeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Latitude' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.LatitudeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ContactNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ContactNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactNo' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ContactNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjectionId() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ObjectionIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjectionId' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ObjectionIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjTaxableValue() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ObjTaxableValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjTaxableValue' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ObjTaxableValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjNetTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ObjNetTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjNetTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ObjNetTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjEduCess() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ObjEduCessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjEduCess' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ObjEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjVEduCess() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ObjVEduCessColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjVEduCess' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ObjVEduCessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjServiceTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ObjServiceTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjServiceTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ObjServiceTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjTreeTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ObjTreeTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjTreeTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ObjTreeTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjFireTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ObjFireTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjFireTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ObjFireTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjGhanKachra() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ObjGhanKachraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjGhanKachra' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ObjGhanKachraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjGrossTax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePropertyMaster.ObjGrossTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjGrossTax' in table 'PropertyMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePropertyMaster.ObjGrossTaxColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
