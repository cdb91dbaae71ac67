Partial Public Class CIF_SEC
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ActivitiesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAstartdateNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAstartdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAstartdateNull()
            Me(Me.tableActivities.BRAstartdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAstopdateNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAstopdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAstopdateNull()
            Me(Me.tableActivities.BRAstopdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRApostaladdressNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRApostaladdressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRApostaladdressNull()
            Me(Me.tableActivities.BRApostaladdressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAphoneNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAphoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAphoneNull()
            Me(Me.tableActivities.BRAphoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAfaxNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAfaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAfaxNull()
            Me(Me.tableActivities.BRAfaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAemailNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAemailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAemailNull()
            Me(Me.tableActivities.BRAemailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact1Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact1Null()
            Me(Me.tableActivities.BRAact1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact2Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact2Null()
            Me(Me.tableActivities.BRAact2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact3Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact3Null()
            Me(Me.tableActivities.BRAact3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact4Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact4Null()
            Me(Me.tableActivities.BRAact4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact5Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact5Null()
            Me(Me.tableActivities.BRAact5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact6Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact6Null()
            Me(Me.tableActivities.BRAact6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact7Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact7Null()
            Me(Me.tableActivities.BRAact7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact8Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact8Null()
            Me(Me.tableActivities.BRAact8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact9Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact9Null()
            Me(Me.tableActivities.BRAact9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact10Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact10Null()
            Me(Me.tableActivities.BRAact10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact11Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact11Null()
            Me(Me.tableActivities.BRAact11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact12Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact12Null()
            Me(Me.tableActivities.BRAact12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact13Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact13Null()
            Me(Me.tableActivities.BRAact13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact14Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact14Null()
            Me(Me.tableActivities.BRAact14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAact15Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAact15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAact15Null()
            Me(Me.tableActivities.BRAact15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate1Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate1Null()
            Me(Me.tableActivities.BRAactdate1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate2Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate2Null()
            Me(Me.tableActivities.BRAactdate2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate3Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate3Null()
            Me(Me.tableActivities.BRAactdate3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate4Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate4Null()
            Me(Me.tableActivities.BRAactdate4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate5Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate5Null()
            Me(Me.tableActivities.BRAactdate5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate6Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate6Null()
            Me(Me.tableActivities.BRAactdate6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate7Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate7Null()
            Me(Me.tableActivities.BRAactdate7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate8Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate8Null()
            Me(Me.tableActivities.BRAactdate8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate9Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate9Null()
            Me(Me.tableActivities.BRAactdate9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate10Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate10Null()
            Me(Me.tableActivities.BRAactdate10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate11Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate11Null()
            Me(Me.tableActivities.BRAactdate11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate12Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate12Null()
            Me(Me.tableActivities.BRAactdate12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate13Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate13Null()
            Me(Me.tableActivities.BRAactdate13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate14Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate14Null()
            Me(Me.tableActivities.BRAactdate14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactdate15Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactdate15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactdate15Null()
            Me(Me.tableActivities.BRAactdate15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans1Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans1Null()
            Me(Me.tableActivities.BRAactMeans1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans2Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans2Null()
            Me(Me.tableActivities.BRAactMeans2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans3Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans3Null()
            Me(Me.tableActivities.BRAactMeans3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans4Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans4Null()
            Me(Me.tableActivities.BRAactMeans4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans5Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans5Null()
            Me(Me.tableActivities.BRAactMeans5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans6Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans6Null()
            Me(Me.tableActivities.BRAactMeans6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans7Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans7Null()
            Me(Me.tableActivities.BRAactMeans7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans8Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans8Null()
            Me(Me.tableActivities.BRAactMeans8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans9Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans9Null()
            Me(Me.tableActivities.BRAactMeans9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans10Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans10Null()
            Me(Me.tableActivities.BRAactMeans10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans11Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans11Null()
            Me(Me.tableActivities.BRAactMeans11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans12Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans12Null()
            Me(Me.tableActivities.BRAactMeans12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans13Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans13Null()
            Me(Me.tableActivities.BRAactMeans13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans14Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans14Null()
            Me(Me.tableActivities.BRAactMeans14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactMeans15Null() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactMeans15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactMeans15Null()
            Me(Me.tableActivities.BRAactMeans15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAactotherNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAactotherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAactotherNull()
            Me(Me.tableActivities.BRAactotherColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAcountriesEUNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAcountriesEUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAcountriesEUNull()
            Me(Me.tableActivities.BRAcountriesEUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAcountriesotherNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAcountriesotherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAcountriesotherNull()
            Me(Me.tableActivities.BRAcountriesotherColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRApromoteServicesNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRApromoteServicesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRApromoteServicesNull()
            Me(Me.tableActivities.BRApromoteServicesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRApromoteServicesDateNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRApromoteServicesDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRApromoteServicesDateNull()
            Me(Me.tableActivities.BRApromoteServicesDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAsolicitingNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAsolicitingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAsolicitingNull()
            Me(Me.tableActivities.BRAsolicitingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBRAsolicitingDateNull() As Boolean
            Return Me.IsNull(Me.tableActivities.BRAsolicitingDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBRAsolicitingDateNull()
            Me(Me.tableActivities.BRAsolicitingDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class KEPEYRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As KEPEYRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As KEPEYRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As KEPEYRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ActivitiesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ActivitiesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ActivitiesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ActivitiesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    Public Delegate Sub ActivitiesRowChangeEventHandler(ByVal sender As Object, ByVal e As ActivitiesRowChangeEvent)
    
    Public Delegate Sub KEPEYRowChangeEventHandler(ByVal sender As Object, ByVal e As KEPEYRowChangeEvent)
    
End Class
