'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("CIF_SEC"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class CIF_SEC
    Inherits Global.System.Data.DataSet
    
    Private tableKEPEY As KEPEYDataTable
    
    Private tableActivities As ActivitiesDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("KEPEY")) Is Nothing) Then
                MyBase.Tables.Add(New KEPEYDataTable(ds.Tables("KEPEY")))
            End If
            If (Not (ds.Tables("Activities")) Is Nothing) Then
                MyBase.Tables.Add(New ActivitiesDataTable(ds.Tables("Activities")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property KEPEY() As KEPEYDataTable
        Get
            Return Me.tableKEPEY
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Activities() As ActivitiesDataTable
        Get
            Return Me.tableActivities
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As CIF_SEC = CType(MyBase.Clone,CIF_SEC)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("KEPEY")) Is Nothing) Then
                MyBase.Tables.Add(New KEPEYDataTable(ds.Tables("KEPEY")))
            End If
            If (Not (ds.Tables("Activities")) Is Nothing) Then
                MyBase.Tables.Add(New ActivitiesDataTable(ds.Tables("Activities")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableKEPEY = CType(MyBase.Tables("KEPEY"),KEPEYDataTable)
        If (initTable = true) Then
            If (Not (Me.tableKEPEY) Is Nothing) Then
                Me.tableKEPEY.InitVars
            End If
        End If
        Me.tableActivities = CType(MyBase.Tables("Activities"),ActivitiesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableActivities) Is Nothing) Then
                Me.tableActivities.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "CIF_SEC"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/CIF_SEC.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableKEPEY = New KEPEYDataTable
        MyBase.Tables.Add(Me.tableKEPEY)
        Me.tableActivities = New ActivitiesDataTable
        MyBase.Tables.Add(Me.tableActivities)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeKEPEY() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeActivities() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As CIF_SEC = New CIF_SEC
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class KEPEYDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnKEPcode As Global.System.Data.DataColumn
        
        Private columnKEPlicence As Global.System.Data.DataColumn
        
        Private columnKEPname As Global.System.Data.DataColumn
        
        Private columnKEPtradename As Global.System.Data.DataColumn
        
        Private columnKEPlicencedate As Global.System.Data.DataColumn
        
        Private columnKEPregnumber As Global.System.Data.DataColumn
        
        Private columnKEPregdate As Global.System.Data.DataColumn
        
        Private columnKEPregaddress As Global.System.Data.DataColumn
        
        Private columnKEPcentraladdress As Global.System.Data.DataColumn
        
        Private columnKEPpostaladdress As Global.System.Data.DataColumn
        
        Private columnKEPphone As Global.System.Data.DataColumn
        
        Private columnKEPfax As Global.System.Data.DataColumn
        
        Private columnKEPemail As Global.System.Data.DataColumn
        
        Private columnKEPwebpage As Global.System.Data.DataColumn
        
        Private columnKEPwebpagegroup As Global.System.Data.DataColumn
        
        Private columnKEPactivationdate As Global.System.Data.DataColumn
        
        Private columnKEPconglomerateMember As Global.System.Data.DataColumn
        
        Private columnKEPcapitalManagement As Global.System.Data.DataColumn
        
        Private columnKEPcapitalManagementLicenceDate As Global.System.Data.DataColumn
        
        Private columnKEPforexUse As Global.System.Data.DataColumn
        
        Private columnKEPspotUse As Global.System.Data.DataColumn
        
        Private columnKEPbinaryUse As Global.System.Data.DataColumn
        
        Private columnKEPplatformUse As Global.System.Data.DataColumn
        
        Private columnKEPplatformName As Global.System.Data.DataColumn
        
        Private columnKEPdescriptionOfActivities As Global.System.Data.DataColumn
        
        Private columnKEPinsurance As Global.System.Data.DataColumn
        
        Private columnKEPinsurancedate As Global.System.Data.DataColumn
        
        Private columnKEPactother As Global.System.Data.DataColumn
        
        Private columnKEPcontactposition As Global.System.Data.DataColumn
        
        Private columnKEPcontact As Global.System.Data.DataColumn
        
        Private columnKEPcontactName As Global.System.Data.DataColumn
        
        Private columnKEPcontactphone As Global.System.Data.DataColumn
        
        Private columnKEPcontactFax As Global.System.Data.DataColumn
        
        Private columnKEPcontactEmail As Global.System.Data.DataColumn
        
        Private columnKEPauditors As Global.System.Data.DataColumn
        
        Private columnKEpauditorsName As Global.System.Data.DataColumn
        
        Private columnKEPauditorsPartner As Global.System.Data.DataColumn
        
        Private columnKEPauditorsAddress As Global.System.Data.DataColumn
        
        Private columnKEPauditorsPhone As Global.System.Data.DataColumn
        
        Private columnKEPauditorsFax As Global.System.Data.DataColumn
        
        Private columnKEPauditorsEmail As Global.System.Data.DataColumn
        
        Private columnKEPlegal As Global.System.Data.DataColumn
        
        Private columnKEPlegalName As Global.System.Data.DataColumn
        
        Private columnKEPlegalPartner As Global.System.Data.DataColumn
        
        Private columnKEPlegalAddress As Global.System.Data.DataColumn
        
        Private columnKEPlegalPhone As Global.System.Data.DataColumn
        
        Private columnKEPlegalFax As Global.System.Data.DataColumn
        
        Private columnKEPlegalEmail As Global.System.Data.DataColumn
        
        Private columnKEPact1 As Global.System.Data.DataColumn
        
        Private columnKEPact2 As Global.System.Data.DataColumn
        
        Private columnKEPact3 As Global.System.Data.DataColumn
        
        Private columnKEPact4 As Global.System.Data.DataColumn
        
        Private columnKEPact5 As Global.System.Data.DataColumn
        
        Private columnKEPact6 As Global.System.Data.DataColumn
        
        Private columnKEPact7 As Global.System.Data.DataColumn
        
        Private columnKEPact8 As Global.System.Data.DataColumn
        
        Private columnKEPact9 As Global.System.Data.DataColumn
        
        Private columnKEPact10 As Global.System.Data.DataColumn
        
        Private columnKEPact11 As Global.System.Data.DataColumn
        
        Private columnKEPact12 As Global.System.Data.DataColumn
        
        Private columnKEPact13 As Global.System.Data.DataColumn
        
        Private columnKEPact14 As Global.System.Data.DataColumn
        
        Private columnKEPact15 As Global.System.Data.DataColumn
        
        Private columnKEPactdate1 As Global.System.Data.DataColumn
        
        Private columnKEPactdate2 As Global.System.Data.DataColumn
        
        Private columnKEPactdate3 As Global.System.Data.DataColumn
        
        Private columnKEPactdate4 As Global.System.Data.DataColumn
        
        Private columnKEPactdate5 As Global.System.Data.DataColumn
        
        Private columnKEPactdate6 As Global.System.Data.DataColumn
        
        Private columnKEPactdate7 As Global.System.Data.DataColumn
        
        Private columnKEPactdate8 As Global.System.Data.DataColumn
        
        Private columnKEPactdate9 As Global.System.Data.DataColumn
        
        Private columnKEPactdate10 As Global.System.Data.DataColumn
        
        Private columnKEPactdate11 As Global.System.Data.DataColumn
        
        Private columnKEPactdate12 As Global.System.Data.DataColumn
        
        Private columnKEPactdate13 As Global.System.Data.DataColumn
        
        Private columnKEPactdate14 As Global.System.Data.DataColumn
        
        Private columnKEPactdate15 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans1 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans2 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans3 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans4 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans5 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans6 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans7 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans8 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans9 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans10 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans11 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans12 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans13 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans14 As Global.System.Data.DataColumn
        
        Private columnKEPactMeans15 As Global.System.Data.DataColumn
        
        Private columnKEPcontact2 As Global.System.Data.DataColumn
        
        Private columnKEPcontactPosition2 As Global.System.Data.DataColumn
        
        Private columnKEPcontactName2 As Global.System.Data.DataColumn
        
        Private columnKEPcontactPhone2 As Global.System.Data.DataColumn
        
        Private columnKEPcontactFax2 As Global.System.Data.DataColumn
        
        Private columnKEPcontactEmail2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "KEPEY"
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
        Public ReadOnly Property KEPcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPlicenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPlicence
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPtradenameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPtradename
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPlicencedateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPlicencedate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPregnumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPregnumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPregdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPregdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPregaddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPregaddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcentraladdressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcentraladdress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPpostaladdressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPpostaladdress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPphoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPphone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPfaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPfax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPemailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPemail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPwebpageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPwebpage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPwebpagegroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPwebpagegroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactivationdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactivationdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPconglomerateMemberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPconglomerateMember
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcapitalManagementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcapitalManagement
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcapitalManagementLicenceDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcapitalManagementLicenceDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPforexUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPforexUse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPspotUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPspotUse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPbinaryUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPbinaryUse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPplatformUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPplatformUse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPplatformNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPplatformName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPdescriptionOfActivitiesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPdescriptionOfActivities
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPinsuranceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPinsurance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPinsurancedateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPinsurancedate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactotherColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactother
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontactpositionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontactposition
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontact
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontactNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontactName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontactphoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontactphone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontactFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontactFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontactEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontactEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPauditorsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPauditors
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEpauditorsNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEpauditorsName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPauditorsPartnerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPauditorsPartner
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPauditorsAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPauditorsAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPauditorsPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPauditorsPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPauditorsFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPauditorsFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPauditorsEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPauditorsEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPlegalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPlegal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPlegalNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPlegalName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPlegalPartnerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPlegalPartner
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPlegalAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPlegalAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPlegalPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPlegalPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPlegalFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPlegalFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPlegalEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPlegalEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPact15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPact15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate12
            End Get
        End Property
        
        Public Event KEPEYRowChanging As KEPEYRowChangeEventHandler
        
        Public Event KEPEYRowChanged As KEPEYRowChangeEventHandler
        
        Public Event KEPEYRowDeleting As KEPEYRowChangeEventHandler
        
        Public Event KEPEYRowDeleted As KEPEYRowChangeEventHandler
        
    End Class
    
End Class
