Option Strict Off
Option Explicit On

Partial Public Class CIF_SEC
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ActivitiesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact14() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact14' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact15() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact15' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate1' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate2' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate3() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate3Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate3' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate4() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate4Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate4' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate5() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate5Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate5' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate6() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate6Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate6' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate7() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate7Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate7' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate8() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate8Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate8' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate9() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate9Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate9' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate10() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate10Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate10' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate11() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate11Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate11' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate12() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate12Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate12' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate13() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate13Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate13' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate14() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate14Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate14' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactdate15() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactdate15Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactdate15' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactdate15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans1() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans1' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans2() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans2' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans3() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans3' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans4() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans4' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans5() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans5' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans6() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans6' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans7() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans7' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans8() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans8' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans9() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans9' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans10() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans10' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans11() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans11' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans12() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans12' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans13() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans13' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans14() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans14' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactMeans15() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactMeans15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactMeans15' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactMeans15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAactother() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAactotherColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAactother' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAactotherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAcountriesEU() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAcountriesEUColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAcountriesEU' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAcountriesEUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAcountriesother() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAcountriesotherColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAcountriesother' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAcountriesotherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRApromoteServices() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRApromoteServicesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRApromoteServices' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRApromoteServicesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRApromoteServicesDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRApromoteServicesDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRApromoteServicesDate' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRApromoteServicesDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAsoliciting() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAsolicitingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAsoliciting' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAsolicitingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAsolicitingDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAsolicitingDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAsolicitingDate' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAsolicitingDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRArecID() As Integer
            Get
                Return CType(Me(Me.tableActivities.BRArecIDColumn),Integer)
            End Get
            Set
                Me(Me.tableActivities.BRArecIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAtypeNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAtypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAtypeNull()
            Me(Me.tableActivities.BRAtypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAtype2Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAtype2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAtype2Null()
            Me(Me.tableActivities.BRAtype2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAcountryNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAcountryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAcountryNull()
            Me(Me.tableActivities.BRAcountryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAnameNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAnameNull()
            Me(Me.tableActivities.BRAnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAname2Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAname2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAname2Null()
            Me(Me.tableActivities.BRAname2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAname3Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAname3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAname3Null()
            Me(Me.tableActivities.BRAname3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRApositionNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRApositionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRApositionNull()
            Me(Me.tableActivities.BRApositionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRApercentNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRApercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRApercentNull()
            Me(Me.tableActivities.BRApercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRApersonidNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRApersonidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRApersonidNull()
            Me(Me.tableActivities.BRApersonidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRApersonid2Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRApersonid2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRApersonid2Null()
            Me(Me.tableActivities.BRApersonid2Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
