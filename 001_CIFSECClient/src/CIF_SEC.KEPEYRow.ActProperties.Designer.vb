Option Strict Off
Option Explicit On

Partial Public Class CIF_SEC
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KEPEYRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact9() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact9' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact10() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact10' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact11() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact11' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact12() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact12' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact13() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact13' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact14() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact14' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact15() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact15' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate1' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate2' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate3() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate3Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate3' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate4() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate4Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate4' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate5() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate5Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate5' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate6() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate6Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate6' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate7() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate7Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate7' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate8() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate8Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate8' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate9() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate9Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate9' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate10() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate10Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate10' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate11() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate11Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate11' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate12() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate12Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate12' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate13() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate13Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate13' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate14() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate14Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate14' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactdate15() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactdate15Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactdate15' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactdate15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans1() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans1' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans2() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans2' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans3() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans3' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans4() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans4' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans5() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans5' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans6() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans6' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans7() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans7' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans8() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans8' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans9() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans9' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans10() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans10' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans11() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans11' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans12() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans12' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans13() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans13' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans14() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans14' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactMeans15() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactMeans15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactMeans15' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactMeans15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontact2() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontact2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontact2' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontact2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontactPosition2() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontactPosition2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontactPosition2' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontactPosition2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontactName2() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontactName2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontactName2' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontactName2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontactPhone2() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontactPhone2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontactPhone2' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontactPhone2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontactFax2() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontactFax2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontactFax2' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontactFax2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontactEmail2() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontactEmail2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontactEmail2' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontactEmail2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPlicenceNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPlicenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPlicenceNull()
            Me(Me.tableKEPEY.KEPlicenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPnameNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPnameNull()
            Me(Me.tableKEPEY.KEPnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPtradenameNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPtradenameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPtradenameNull()
            Me(Me.tableKEPEY.KEPtradenameColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
