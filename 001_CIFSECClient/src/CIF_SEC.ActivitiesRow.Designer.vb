Option Strict Off
Option Explicit On

Partial Public Class CIF_SEC
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KEPEYRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate12Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate12Null()
            Me(Me.tableKEPEY.KEPactdate12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate13Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate13Null()
            Me(Me.tableKEPEY.KEPactdate13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate14Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate14Null()
            Me(Me.tableKEPEY.KEPactdate14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate15Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate15Null()
            Me(Me.tableKEPEY.KEPactdate15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans1Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans1Null()
            Me(Me.tableKEPEY.KEPactMeans1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans2Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans2Null()
            Me(Me.tableKEPEY.KEPactMeans2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans3Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans3Null()
            Me(Me.tableKEPEY.KEPactMeans3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans4Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans4Null()
            Me(Me.tableKEPEY.KEPactMeans4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans5Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans5Null()
            Me(Me.tableKEPEY.KEPactMeans5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans6Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans6Null()
            Me(Me.tableKEPEY.KEPactMeans6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans7Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans7Null()
            Me(Me.tableKEPEY.KEPactMeans7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans8Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans8Null()
            Me(Me.tableKEPEY.KEPactMeans8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans9Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans9Null()
            Me(Me.tableKEPEY.KEPactMeans9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans10Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans10Null()
            Me(Me.tableKEPEY.KEPactMeans10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans11Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans11Null()
            Me(Me.tableKEPEY.KEPactMeans11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans12Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans12Null()
            Me(Me.tableKEPEY.KEPactMeans12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans13Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans13Null()
            Me(Me.tableKEPEY.KEPactMeans13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans14Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans14Null()
            Me(Me.tableKEPEY.KEPactMeans14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactMeans15Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactMeans15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactMeans15Null()
            Me(Me.tableKEPEY.KEPactMeans15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontact2Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontact2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontact2Null()
            Me(Me.tableKEPEY.KEPcontact2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontactPosition2Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontactPosition2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontactPosition2Null()
            Me(Me.tableKEPEY.KEPcontactPosition2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontactName2Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontactName2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontactName2Null()
            Me(Me.tableKEPEY.KEPcontactName2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontactPhone2Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontactPhone2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontactPhone2Null()
            Me(Me.tableKEPEY.KEPcontactPhone2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontactFax2Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontactFax2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontactFax2Null()
            Me(Me.tableKEPEY.KEPcontactFax2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontactEmail2Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontactEmail2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontactEmail2Null()
            Me(Me.tableKEPEY.KEPcontactEmail2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ActivitiesRow
        Inherits Global.System.Data.DataRow
        
        Private tableActivities As ActivitiesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableActivities = CType(Me.Table,ActivitiesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAtype() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAtypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAtype' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAtypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAtype2() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAtype2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAtype2' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAtype2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAcountry() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAcountryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAcountry' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAcountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAname() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAname' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAname2() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAname2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAname2' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAname2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAname3() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAname3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAname3' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAname3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAposition() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRApositionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAposition' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRApositionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRApercent() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRApercentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRApercent' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRApercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRApersonid() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRApersonidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRApersonid' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRApersonidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRApersonid2() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRApersonid2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRApersonid2' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRApersonid2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAstartdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAstartdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAstartdate' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAstartdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAstopdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAstopdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAstopdate' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAstopdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRApostaladdress() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRApostaladdressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRApostaladdress' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRApostaladdressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAphone() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAphoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAphone' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAphoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAfax() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAfaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAfax' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAfaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAemail() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAemailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAemail' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAemailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact1() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact1' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact2() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact2' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact3() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact3' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact4() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact4' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact5() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact5' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact6() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact6' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact7() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact7' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact8() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact8' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact9() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact9' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact10() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact10' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact11() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact11' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact12() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact12' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BRAact13() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivities.BRAact13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BRAact13' in table 'Activities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivities.BRAact13Column) = value
            End Set
        End Property
        
    End Class
    
End Class
