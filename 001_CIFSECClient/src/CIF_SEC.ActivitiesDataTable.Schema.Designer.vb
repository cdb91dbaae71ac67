Partial Public Class CIF_SEC
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ActivitiesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBRAtype = New Global.System.Data.DataColumn("BRAtype", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAtype)
            Me.columnBRAtype2 = New Global.System.Data.DataColumn("BRAtype2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAtype2)
            Me.columnBRAcountry = New Global.System.Data.DataColumn("BRAcountry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAcountry)
            Me.columnBRAname = New Global.System.Data.DataColumn("BRAname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAname)
            Me.columnBRAname2 = New Global.System.Data.DataColumn("BRAname2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAname2)
            Me.columnBRAname3 = New Global.System.Data.DataColumn("BRAname3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAname3)
            Me.columnBRAposition = New Global.System.Data.DataColumn("BRAposition", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAposition)
            Me.columnBRApercent = New Global.System.Data.DataColumn("BRApercent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRApercent)
            Me.columnBRApersonid = New Global.System.Data.DataColumn("BRApersonid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRApersonid)
            Me.columnBRApersonid2 = New Global.System.Data.DataColumn("BRApersonid2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRApersonid2)
            Me.columnBRAstartdate = New Global.System.Data.DataColumn("BRAstartdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAstartdate)
            Me.columnBRAstopdate = New Global.System.Data.DataColumn("BRAstopdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAstopdate)
            Me.columnBRApostaladdress = New Global.System.Data.DataColumn("BRApostaladdress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRApostaladdress)
            Me.columnBRAphone = New Global.System.Data.DataColumn("BRAphone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAphone)
            Me.columnBRAfax = New Global.System.Data.DataColumn("BRAfax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAfax)
            Me.columnBRAemail = New Global.System.Data.DataColumn("BRAemail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAemail)
            Me.columnBRAact1 = New Global.System.Data.DataColumn("BRAact1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact1)
            Me.columnBRAact2 = New Global.System.Data.DataColumn("BRAact2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact2)
            Me.columnBRAact3 = New Global.System.Data.DataColumn("BRAact3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact3)
            Me.columnBRAact4 = New Global.System.Data.DataColumn("BRAact4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact4)
            Me.columnBRAact5 = New Global.System.Data.DataColumn("BRAact5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact5)
            Me.columnBRAact6 = New Global.System.Data.DataColumn("BRAact6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact6)
            Me.columnBRAact7 = New Global.System.Data.DataColumn("BRAact7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact7)
            Me.columnBRAact8 = New Global.System.Data.DataColumn("BRAact8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact8)
            Me.columnBRAact9 = New Global.System.Data.DataColumn("BRAact9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact9)
            Me.columnBRAact10 = New Global.System.Data.DataColumn("BRAact10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact10)
            Me.columnBRAact11 = New Global.System.Data.DataColumn("BRAact11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact11)
            Me.columnBRAact12 = New Global.System.Data.DataColumn("BRAact12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact12)
            Me.columnBRAact13 = New Global.System.Data.DataColumn("BRAact13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact13)
            Me.columnBRAact14 = New Global.System.Data.DataColumn("BRAact14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact14)
            Me.columnBRAact15 = New Global.System.Data.DataColumn("BRAact15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAact15)
            Me.columnBRAactdate1 = New Global.System.Data.DataColumn("BRAactdate1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate1)
            Me.columnBRAactdate2 = New Global.System.Data.DataColumn("BRAactdate2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate2)
            Me.columnBRAactdate3 = New Global.System.Data.DataColumn("BRAactdate3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate3)
            Me.columnBRAactdate4 = New Global.System.Data.DataColumn("BRAactdate4", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate4)
            Me.columnBRAactdate5 = New Global.System.Data.DataColumn("BRAactdate5", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate5)
            Me.columnBRAactdate6 = New Global.System.Data.DataColumn("BRAactdate6", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate6)
            Me.columnBRAactdate7 = New Global.System.Data.DataColumn("BRAactdate7", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate7)
            Me.columnBRAactdate8 = New Global.System.Data.DataColumn("BRAactdate8", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate8)
            Me.columnBRAactdate9 = New Global.System.Data.DataColumn("BRAactdate9", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate9)
            Me.columnBRAactdate10 = New Global.System.Data.DataColumn("BRAactdate10", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate10)
            Me.columnBRAactdate11 = New Global.System.Data.DataColumn("BRAactdate11", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate11)
            Me.columnBRAactdate12 = New Global.System.Data.DataColumn("BRAactdate12", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate12)
            Me.columnBRAactdate13 = New Global.System.Data.DataColumn("BRAactdate13", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate13)
            Me.columnBRAactdate14 = New Global.System.Data.DataColumn("BRAactdate14", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate14)
            Me.columnBRAactdate15 = New Global.System.Data.DataColumn("BRAactdate15", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactdate15)
            Me.columnBRAactMeans1 = New Global.System.Data.DataColumn("BRAactMeans1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans1)
            Me.columnBRAactMeans2 = New Global.System.Data.DataColumn("BRAactMeans2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans2)
            Me.columnBRAactMeans3 = New Global.System.Data.DataColumn("BRAactMeans3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans3)
            Me.columnBRAactMeans4 = New Global.System.Data.DataColumn("BRAactMeans4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans4)
            Me.columnBRAactMeans5 = New Global.System.Data.DataColumn("BRAactMeans5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans5)
            Me.columnBRAactMeans6 = New Global.System.Data.DataColumn("BRAactMeans6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans6)
            Me.columnBRAactMeans7 = New Global.System.Data.DataColumn("BRAactMeans7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans7)
            Me.columnBRAactMeans8 = New Global.System.Data.DataColumn("BRAactMeans8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans8)
            Me.columnBRAactMeans9 = New Global.System.Data.DataColumn("BRAactMeans9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans9)
            Me.columnBRAactMeans10 = New Global.System.Data.DataColumn("BRAactMeans10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans10)
            Me.columnBRAactMeans11 = New Global.System.Data.DataColumn("BRAactMeans11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans11)
            Me.columnBRAactMeans12 = New Global.System.Data.DataColumn("BRAactMeans12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans12)
            Me.columnBRAactMeans13 = New Global.System.Data.DataColumn("BRAactMeans13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans13)
            Me.columnBRAactMeans14 = New Global.System.Data.DataColumn("BRAactMeans14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans14)
            Me.columnBRAactMeans15 = New Global.System.Data.DataColumn("BRAactMeans15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactMeans15)
            Me.columnBRAactother = New Global.System.Data.DataColumn("BRAactother", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAactother)
            Me.columnBRAcountriesEU = New Global.System.Data.DataColumn("BRAcountriesEU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAcountriesEU)
            Me.columnBRAcountriesother = New Global.System.Data.DataColumn("BRAcountriesother", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAcountriesother)
            Me.columnBRApromoteServices = New Global.System.Data.DataColumn("BRApromoteServices", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRApromoteServices)
            Me.columnBRApromoteServicesDate = New Global.System.Data.DataColumn("BRApromoteServicesDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRApromoteServicesDate)
            Me.columnBRAsoliciting = New Global.System.Data.DataColumn("BRAsoliciting", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAsoliciting)
            Me.columnBRAsolicitingDate = New Global.System.Data.DataColumn("BRAsolicitingDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRAsolicitingDate)
            Me.columnBRArecID = New Global.System.Data.DataColumn("BRArecID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRArecID)
            Me.columnBRAtype.MaxLength = 1
            Me.columnBRAtype2.MaxLength = 2
            Me.columnBRAcountry.MaxLength = 30
            Me.columnBRAname.MaxLength = 100
            Me.columnBRAname2.MaxLength = 100
            Me.columnBRAname3.MaxLength = 100
            Me.columnBRAposition.MaxLength = 250
            Me.columnBRApersonid.MaxLength = 50
            Me.columnBRApersonid2.MaxLength = 50
            Me.columnBRApostaladdress.MaxLength = 250
            Me.columnBRAphone.MaxLength = 20
            Me.columnBRAfax.MaxLength = 20
            Me.columnBRAemail.MaxLength = 50
            Me.columnBRAact1.Caption = "KEPact1"
            Me.columnBRAact2.Caption = "KEPact2"
            Me.columnBRAact3.Caption = "KEPact3"
            Me.columnBRAact4.Caption = "KEPact4"
            Me.columnBRAact5.Caption = "KEPact5"
            Me.columnBRAact6.Caption = "KEPact6"
            Me.columnBRAact7.Caption = "KEPact7"
            Me.columnBRAact8.Caption = "KEPact8"
            Me.columnBRAact9.Caption = "KEPact9"
            Me.columnBRAact10.Caption = "KEPact10"
            Me.columnBRAact11.Caption = "KEPact11"
            Me.columnBRAact12.Caption = "KEPact12"
            Me.columnBRAact13.Caption = "KEPact13"
            Me.columnBRAact14.Caption = "KEPact14"
            Me.columnBRAact15.Caption = "KEPact15"
            Me.columnBRAactdate1.Caption = "KEPactdate1"
            Me.columnBRAactdate2.Caption = "KEPactdate2"
            Me.columnBRAactdate3.Caption = "KEPactdate3"
            Me.columnBRAactdate4.Caption = "KEPactdate4"
            Me.columnBRAactdate5.Caption = "KEPactdate5"
            Me.columnBRAactdate6.Caption = "KEPactdate6"
            Me.columnBRAactdate7.Caption = "KEPactdate7"
            Me.columnBRAactdate8.Caption = "KEPactdate8"
            Me.columnBRAactdate9.Caption = "KEPactdate9"
            Me.columnBRAactdate10.Caption = "KEPactdate10"
            Me.columnBRAactdate11.Caption = "KEPactdate11"
            Me.columnBRAactdate12.Caption = "KEPactdate12"
            Me.columnBRAactdate13.Caption = "KEPactdate13"
            Me.columnBRAactdate14.Caption = "KEPactdate14"
            Me.columnBRAactdate15.Caption = "KEPactdate15"
            Me.columnBRAactMeans1.Caption = "KEPactMeans1"
            Me.columnBRAactMeans2.Caption = "KEPactMeans2"
            Me.columnBRAactMeans3.Caption = "KEPactMeans3"
            Me.columnBRAactMeans4.Caption = "KEPactMeans4"
            Me.columnBRAactMeans5.Caption = "KEPactMeans5"
            Me.columnBRAactMeans6.Caption = "KEPactMeans6"
            Me.columnBRAactMeans7.Caption = "KEPactMeans7"
            Me.columnBRAactMeans8.Caption = "KEPactMeans8"
            Me.columnBRAactMeans9.Caption = "KEPactMeans9"
            Me.columnBRAactMeans10.Caption = "KEPactMeans10"
            Me.columnBRAactMeans11.Caption = "KEPactMeans11"
            Me.columnBRAactMeans12.Caption = "KEPactMeans12"
            Me.columnBRAactMeans13.Caption = "KEPactMeans13"
            Me.columnBRAactMeans14.Caption = "KEPactMeans14"
            Me.columnBRAactMeans15.Caption = "KEPactMeans15"
            Me.columnBRAactother.MaxLength = 250
            Me.columnBRAcountriesEU.MaxLength = 250
            Me.columnBRAcountriesother.MaxLength = 1000
            Me.columnBRArecID.AllowDBNull = false
            Me.columnBRArecID.DefaultValue = CType(-1,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewActivitiesRow() As ActivitiesRow
            Return CType(Me.NewRow,ActivitiesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ActivitiesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ActivitiesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ActivitiesRowChangedEvent) Is Nothing) Then
                RaiseEvent ActivitiesRowChanged(Me, New ActivitiesRowChangeEvent(CType(e.Row,ActivitiesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ActivitiesRowChangingEvent) Is Nothing) Then
                RaiseEvent ActivitiesRowChanging(Me, New ActivitiesRowChangeEvent(CType(e.Row,ActivitiesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ActivitiesRowDeletedEvent) Is Nothing) Then
                RaiseEvent ActivitiesRowDeleted(Me, New ActivitiesRowChangeEvent(CType(e.Row,ActivitiesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ActivitiesRowDeletingEvent) Is Nothing) Then
                RaiseEvent ActivitiesRowDeleting(Me, New ActivitiesRowChangeEvent(CType(e.Row,ActivitiesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveActivitiesRow(ByVal row As ActivitiesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As CIF_SEC = New CIF_SEC()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ActivitiesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class KEPEYRow
        Inherits Global.System.Data.DataRow
        
        Private tableKEPEY As KEPEYDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKEPEY = CType(Me.Table,KEPEYDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcode() As String
            Get
                Return CType(Me(Me.tableKEPEY.KEPcodeColumn),String)
            End Get
            Set
                Me(Me.tableKEPEY.KEPcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPlicence() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPlicenceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPlicence' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPlicenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPname() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPname' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPtradename() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPtradenameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPtradename' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPtradenameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPlicencedate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPlicencedateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPlicencedate' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPlicencedateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPregnumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPregnumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPregnumber' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPregnumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPregdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPregdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPregdate' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPregdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPregaddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPregaddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPregaddress' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPregaddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcentraladdress() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcentraladdressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcentraladdress' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcentraladdressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPpostaladdress() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPpostaladdressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPpostaladdress' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPpostaladdressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPphone() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPphoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPphone' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPphoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPfax() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPfaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPfax' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPfaxColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
