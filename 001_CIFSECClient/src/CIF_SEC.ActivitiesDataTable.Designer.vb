Option Strict Off
Option Explicit On

Partial Public Class CIF_SEC
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ActivitiesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnBRAtype As Global.System.Data.DataColumn
        
        Private columnBRAtype2 As Global.System.Data.DataColumn
        
        Private columnBRAcountry As Global.System.Data.DataColumn
        
        Private columnBRAname As Global.System.Data.DataColumn
        
        Private columnBRAname2 As Global.System.Data.DataColumn
        
        Private columnBRAname3 As Global.System.Data.DataColumn
        
        Private columnBRAposition As Global.System.Data.DataColumn
        
        Private columnBRApercent As Global.System.Data.DataColumn
        
        Private columnBRApersonid As Global.System.Data.DataColumn
        
        Private columnBRApersonid2 As Global.System.Data.DataColumn
        
        Private columnBRAstartdate As Global.System.Data.DataColumn
        
        Private columnBRAstopdate As Global.System.Data.DataColumn
        
        Private columnBRApostaladdress As Global.System.Data.DataColumn
        
        Private columnBRAphone As Global.System.Data.DataColumn
        
        Private columnBRAfax As Global.System.Data.DataColumn
        
        Private columnBRAemail As Global.System.Data.DataColumn
        
        Private columnBRAact1 As Global.System.Data.DataColumn
        
        Private columnBRAact2 As Global.System.Data.DataColumn
        
        Private columnBRAact3 As Global.System.Data.DataColumn
        
        Private columnBRAact4 As Global.System.Data.DataColumn
        
        Private columnBRAact5 As Global.System.Data.DataColumn
        
        Private columnBRAact6 As Global.System.Data.DataColumn
        
        Private columnBRAact7 As Global.System.Data.DataColumn
        
        Private columnBRAact8 As Global.System.Data.DataColumn
        
        Private columnBRAact9 As Global.System.Data.DataColumn
        
        Private columnBRAact10 As Global.System.Data.DataColumn
        
        Private columnBRAact11 As Global.System.Data.DataColumn
        
        Private columnBRAact12 As Global.System.Data.DataColumn
        
        Private columnBRAact13 As Global.System.Data.DataColumn
        
        Private columnBRAact14 As Global.System.Data.DataColumn
        
        Private columnBRAact15 As Global.System.Data.DataColumn
        
        Private columnBRAactdate1 As Global.System.Data.DataColumn
        
        Private columnBRAactdate2 As Global.System.Data.DataColumn
        
        Private columnBRAactdate3 As Global.System.Data.DataColumn
        
        Private columnBRAactdate4 As Global.System.Data.DataColumn
        
        Private columnBRAactdate5 As Global.System.Data.DataColumn
        
        Private columnBRAactdate6 As Global.System.Data.DataColumn
        
        Private columnBRAactdate7 As Global.System.Data.DataColumn
        
        Private columnBRAactdate8 As Global.System.Data.DataColumn
        
        Private columnBRAactdate9 As Global.System.Data.DataColumn
        
        Private columnBRAactdate10 As Global.System.Data.DataColumn
        
        Private columnBRAactdate11 As Global.System.Data.DataColumn
        
        Private columnBRAactdate12 As Global.System.Data.DataColumn
        
        Private columnBRAactdate13 As Global.System.Data.DataColumn
        
        Private columnBRAactdate14 As Global.System.Data.DataColumn
        
        Private columnBRAactdate15 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans1 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans2 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans3 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans4 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans5 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans6 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans7 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans8 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans9 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans10 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans11 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans12 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans13 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans14 As Global.System.Data.DataColumn
        
        Private columnBRAactMeans15 As Global.System.Data.DataColumn
        
        Private columnBRAactother As Global.System.Data.DataColumn
        
        Private columnBRAcountriesEU As Global.System.Data.DataColumn
        
        Private columnBRAcountriesother As Global.System.Data.DataColumn
        
        Private columnBRApromoteServices As Global.System.Data.DataColumn
        
        Private columnBRApromoteServicesDate As Global.System.Data.DataColumn
        
        Private columnBRAsoliciting As Global.System.Data.DataColumn
        
        Private columnBRAsolicitingDate As Global.System.Data.DataColumn
        
        Private columnBRArecID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Activities"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAtypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAtype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAtype2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAtype2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAcountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAcountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAname2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAname2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAname3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAname3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRApositionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAposition
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRApercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRApercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRApersonidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRApersonid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRApersonid2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRApersonid2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAstartdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAstartdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAstopdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAstopdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRApostaladdressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRApostaladdress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAphoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAphone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAfaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAfax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAemailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAemail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAact15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAact15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactdate15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactdate15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactMeans15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactMeans15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAactotherColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAactother
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAcountriesEUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAcountriesEU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAcountriesotherColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAcountriesother
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRApromoteServicesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRApromoteServices
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRApromoteServicesDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRApromoteServicesDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAsolicitingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAsoliciting
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRAsolicitingDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRAsolicitingDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BRArecIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRArecID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ActivitiesRow
            Get
                Return CType(Me.Rows(index),ActivitiesRow)
            End Get
        End Property
        
        Public Event ActivitiesRowChanging As ActivitiesRowChangeEventHandler
        
        Public Event ActivitiesRowChanged As ActivitiesRowChangeEventHandler
        
        Public Event ActivitiesRowDeleting As ActivitiesRowChangeEventHandler
        
        Public Event ActivitiesRowDeleted As ActivitiesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddActivitiesRow(ByVal row As ActivitiesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddActivitiesRow( _
                    ByVal BRAtype As String,  _
                    ByVal BRAtype2 As String,  _
                    ByVal BRAcountry As String,  _
                    ByVal BRAname As String,  _
                    ByVal BRAname2 As String,  _
                    ByVal BRAname3 As String,  _
                    ByVal BRAposition As String,  _
                    ByVal BRApercent As String,  _
                    ByVal BRApersonid As String,  _
                    ByVal BRApersonid2 As String,  _
                    ByVal BRAstartdate As Date,  _
                    ByVal BRAstopdate As Date,  _
                    ByVal BRApostaladdress As String,  _
                    ByVal BRAphone As String,  _
                    ByVal BRAfax As String,  _
                    ByVal BRAemail As String,  _
                    ByVal BRAact1 As String,  _
                    ByVal BRAact2 As String,  _
                    ByVal BRAact3 As String,  _
                    ByVal BRAact4 As String,  _
                    ByVal BRAact5 As String,  _
                    ByVal BRAact6 As String,  _
                    ByVal BRAact7 As String,  _
                    ByVal BRAact8 As String,  _
                    ByVal BRAact9 As String,  _
                    ByVal BRAact10 As String,  _
                    ByVal BRAact11 As String,  _
                    ByVal BRAact12 As String,  _
                    ByVal BRAact13 As String,  _
                    ByVal BRAact14 As String,  _
                    ByVal BRAact15 As String,  _
                    ByVal BRAactdate1 As Date,  _
                    ByVal BRAactdate2 As Date,  _
                    ByVal BRAactdate3 As Date,  _
                    ByVal BRAactdate4 As Date,  _
                    ByVal BRAactdate5 As Date,  _
                    ByVal BRAactdate6 As Date,  _
                    ByVal BRAactdate7 As Date,  _
                    ByVal BRAactdate8 As Date,  _
                    ByVal BRAactdate9 As Date,  _
                    ByVal BRAactdate10 As Date,  _
                    ByVal BRAactdate11 As Date,  _
                    ByVal BRAactdate12 As Date,  _
                    ByVal BRAactdate13 As Date,  _
                    ByVal BRAactdate14 As Date,  _
                    ByVal BRAactdate15 As Date,  _
                    ByVal BRAactMeans1 As String,  _
                    ByVal BRAactMeans2 As String,  _
                    ByVal BRAactMeans3 As String,  _
                    ByVal BRAactMeans4 As String,  _
                    ByVal BRAactMeans5 As String,  _
                    ByVal BRAactMeans6 As String,  _
                    ByVal BRAactMeans7 As String,  _
                    ByVal BRAactMeans8 As String,  _
                    ByVal BRAactMeans9 As String,  _
                    ByVal BRAactMeans10 As String,  _
                    ByVal BRAactMeans11 As String,  _
                    ByVal BRAactMeans12 As String,  _
                    ByVal BRAactMeans13 As String,  _
                    ByVal BRAactMeans14 As String,  _
                    ByVal BRAactMeans15 As String,  _
                    ByVal BRAactother As String,  _
                    ByVal BRAcountriesEU As String,  _
                    ByVal BRAcountriesother As String,  _
                    ByVal BRApromoteServices As String,  _
                    ByVal BRApromoteServicesDate As Date,  _
                    ByVal BRAsoliciting As String,  _
                    ByVal BRAsolicitingDate As Date,  _
                    ByVal BRArecID As Integer) As ActivitiesRow
            Dim rowActivitiesRow As ActivitiesRow = CType(Me.NewRow,ActivitiesRow)
            Dim columnValuesArray() As Object = New Object() {BRAtype, BRAtype2, BRAcountry, BRAname, BRAname2, BRAname3, BRAposition, BRApercent, BRApersonid, BRApersonid2, BRAstartdate, BRAstopdate, BRApostaladdress, BRAphone, BRAfax, BRAemail, BRAact1, BRAact2, BRAact3, BRAact4, BRAact5, BRAact6, BRAact7, BRAact8, BRAact9, BRAact10, BRAact11, BRAact12, BRAact13, BRAact14, BRAact15, BRAactdate1, BRAactdate2, BRAactdate3, BRAactdate4, BRAactdate5, BRAactdate6, BRAactdate7, BRAactdate8, BRAactdate9, BRAactdate10, BRAactdate11, BRAactdate12, BRAactdate13, BRAactdate14, BRAactdate15, BRAactMeans1, BRAactMeans2, BRAactMeans3, BRAactMeans4, BRAactMeans5, BRAactMeans6, BRAactMeans7, BRAactMeans8, BRAactMeans9, BRAactMeans10, BRAactMeans11, BRAactMeans12, BRAactMeans13, BRAactMeans14, BRAactMeans15, BRAactother, BRAcountriesEU, BRAcountriesother, BRApromoteServices, BRApromoteServicesDate, BRAsoliciting, BRAsolicitingDate, BRArecID}
            rowActivitiesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowActivitiesRow)
            Return rowActivitiesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ActivitiesDataTable = CType(MyBase.Clone,ActivitiesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ActivitiesDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBRAtype = MyBase.Columns("BRAtype")
            Me.columnBRAtype2 = MyBase.Columns("BRAtype2")
            Me.columnBRAcountry = MyBase.Columns("BRAcountry")
            Me.columnBRAname = MyBase.Columns("BRAname")
            Me.columnBRAname2 = MyBase.Columns("BRAname2")
            Me.columnBRAname3 = MyBase.Columns("BRAname3")
            Me.columnBRAposition = MyBase.Columns("BRAposition")
            Me.columnBRApercent = MyBase.Columns("BRApercent")
            Me.columnBRApersonid = MyBase.Columns("BRApersonid")
            Me.columnBRApersonid2 = MyBase.Columns("BRApersonid2")
            Me.columnBRAstartdate = MyBase.Columns("BRAstartdate")
            Me.columnBRAstopdate = MyBase.Columns("BRAstopdate")
            Me.columnBRApostaladdress = MyBase.Columns("BRApostaladdress")
            Me.columnBRAphone = MyBase.Columns("BRAphone")
            Me.columnBRAfax = MyBase.Columns("BRAfax")
            Me.columnBRAemail = MyBase.Columns("BRAemail")
            Me.columnBRAact1 = MyBase.Columns("BRAact1")
            Me.columnBRAact2 = MyBase.Columns("BRAact2")
            Me.columnBRAact3 = MyBase.Columns("BRAact3")
            Me.columnBRAact4 = MyBase.Columns("BRAact4")
            Me.columnBRAact5 = MyBase.Columns("BRAact5")
            Me.columnBRAact6 = MyBase.Columns("BRAact6")
            Me.columnBRAact7 = MyBase.Columns("BRAact7")
            Me.columnBRAact8 = MyBase.Columns("BRAact8")
            Me.columnBRAact9 = MyBase.Columns("BRAact9")
            Me.columnBRAact10 = MyBase.Columns("BRAact10")
            Me.columnBRAact11 = MyBase.Columns("BRAact11")
            Me.columnBRAact12 = MyBase.Columns("BRAact12")
            Me.columnBRAact13 = MyBase.Columns("BRAact13")
            Me.columnBRAact14 = MyBase.Columns("BRAact14")
            Me.columnBRAact15 = MyBase.Columns("BRAact15")
            Me.columnBRAactdate1 = MyBase.Columns("BRAactdate1")
            Me.columnBRAactdate2 = MyBase.Columns("BRAactdate2")
            Me.columnBRAactdate3 = MyBase.Columns("BRAactdate3")
            Me.columnBRAactdate4 = MyBase.Columns("BRAactdate4")
            Me.columnBRAactdate5 = MyBase.Columns("BRAactdate5")
            Me.columnBRAactdate6 = MyBase.Columns("BRAactdate6")
            Me.columnBRAactdate7 = MyBase.Columns("BRAactdate7")
            Me.columnBRAactdate8 = MyBase.Columns("BRAactdate8")
            Me.columnBRAactdate9 = MyBase.Columns("BRAactdate9")
            Me.columnBRAactdate10 = MyBase.Columns("BRAactdate10")
            Me.columnBRAactdate11 = MyBase.Columns("BRAactdate11")
            Me.columnBRAactdate12 = MyBase.Columns("BRAactdate12")
            Me.columnBRAactdate13 = MyBase.Columns("BRAactdate13")
            Me.columnBRAactdate14 = MyBase.Columns("BRAactdate14")
            Me.columnBRAactdate15 = MyBase.Columns("BRAactdate15")
            Me.columnBRAactMeans1 = MyBase.Columns("BRAactMeans1")
            Me.columnBRAactMeans2 = MyBase.Columns("BRAactMeans2")
            Me.columnBRAactMeans3 = MyBase.Columns("BRAactMeans3")
            Me.columnBRAactMeans4 = MyBase.Columns("BRAactMeans4")
            Me.columnBRAactMeans5 = MyBase.Columns("BRAactMeans5")
            Me.columnBRAactMeans6 = MyBase.Columns("BRAactMeans6")
            Me.columnBRAactMeans7 = MyBase.Columns("BRAactMeans7")
            Me.columnBRAactMeans8 = MyBase.Columns("BRAactMeans8")
            Me.columnBRAactMeans9 = MyBase.Columns("BRAactMeans9")
            Me.columnBRAactMeans10 = MyBase.Columns("BRAactMeans10")
            Me.columnBRAactMeans11 = MyBase.Columns("BRAactMeans11")
            Me.columnBRAactMeans12 = MyBase.Columns("BRAactMeans12")
            Me.columnBRAactMeans13 = MyBase.Columns("BRAactMeans13")
            Me.columnBRAactMeans14 = MyBase.Columns("BRAactMeans14")
            Me.columnBRAactMeans15 = MyBase.Columns("BRAactMeans15")
            Me.columnBRAactother = MyBase.Columns("BRAactother")
            Me.columnBRAcountriesEU = MyBase.Columns("BRAcountriesEU")
            Me.columnBRAcountriesother = MyBase.Columns("BRAcountriesother")
            Me.columnBRApromoteServices = MyBase.Columns("BRApromoteServices")
            Me.columnBRApromoteServicesDate = MyBase.Columns("BRApromoteServicesDate")
            Me.columnBRAsoliciting = MyBase.Columns("BRAsoliciting")
            Me.columnBRAsolicitingDate = MyBase.Columns("BRAsolicitingDate")
            Me.columnBRArecID = MyBase.Columns("BRArecID")
        End Sub
        
    End Class
    
End Class
