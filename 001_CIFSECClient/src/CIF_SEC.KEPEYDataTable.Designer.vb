Option Strict Off
Option Explicit On

Partial Public Class CIF_SEC
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KEPEYDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactdate15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactdate15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPactMeans15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPactMeans15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontact2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontact2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontactPosition2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontactPosition2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontactName2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontactName2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontactPhone2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontactPhone2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontactFax2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontactFax2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEPcontactEmail2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEPcontactEmail2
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As KEPEYRow
            Get
                Return CType(Me.Rows(index),KEPEYRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddKEPEYRow(ByVal row As KEPEYRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddKEPEYRow( _
                    ByVal KEPcode As String,  _
                    ByVal KEPlicence As String,  _
                    ByVal KEPname As String,  _
                    ByVal KEPtradename As String,  _
                    ByVal KEPlicencedate As Date,  _
                    ByVal KEPregnumber As String,  _
                    ByVal KEPregdate As Date,  _
                    ByVal KEPregaddress As String,  _
                    ByVal KEPcentraladdress As String,  _
                    ByVal KEPpostaladdress As String,  _
                    ByVal KEPphone As String,  _
                    ByVal KEPfax As String,  _
                    ByVal KEPemail As String,  _
                    ByVal KEPwebpage As String,  _
                    ByVal KEPwebpagegroup As String,  _
                    ByVal KEPactivationdate As Date,  _
                    ByVal KEPconglomerateMember As String,  _
                    ByVal KEPcapitalManagement As String,  _
                    ByVal KEPcapitalManagementLicenceDate As Date,  _
                    ByVal KEPforexUse As String,  _
                    ByVal KEPspotUse As String,  _
                    ByVal KEPbinaryUse As String,  _
                    ByVal KEPplatformUse As String,  _
                    ByVal KEPplatformName As String,  _
                    ByVal KEPdescriptionOfActivities As String,  _
                    ByVal KEPinsurance As String,  _
                    ByVal KEPinsurancedate As Date,  _
                    ByVal KEPactother As String,  _
                    ByVal KEPcontactposition As String,  _
                    ByVal KEPcontact As String,  _
                    ByVal KEPcontactName As String,  _
                    ByVal KEPcontactphone As String,  _
                    ByVal KEPcontactFax As String,  _
                    ByVal KEPcontactEmail As String,  _
                    ByVal KEPauditors As String,  _
                    ByVal KEpauditorsName As String,  _
                    ByVal KEPauditorsPartner As String,  _
                    ByVal KEPauditorsAddress As String,  _
                    ByVal KEPauditorsPhone As String,  _
                    ByVal KEPauditorsFax As String,  _
                    ByVal KEPauditorsEmail As String,  _
                    ByVal KEPlegal As String,  _
                    ByVal KEPlegalName As String,  _
                    ByVal KEPlegalPartner As String,  _
                    ByVal KEPlegalAddress As String,  _
                    ByVal KEPlegalPhone As String,  _
                    ByVal KEPlegalFax As String,  _
                    ByVal KEPlegalEmail As String,  _
                    ByVal KEPact1 As String,  _
                    ByVal KEPact2 As String,  _
                    ByVal KEPact3 As String,  _
                    ByVal KEPact4 As String,  _
                    ByVal KEPact5 As String,  _
                    ByVal KEPact6 As String,  _
                    ByVal KEPact7 As String,  _
                    ByVal KEPact8 As String,  _
                    ByVal KEPact9 As String,  _
                    ByVal KEPact10 As String,  _
                    ByVal KEPact11 As String,  _
                    ByVal KEPact12 As String,  _
                    ByVal KEPact13 As String,  _
                    ByVal KEPact14 As String,  _
                    ByVal KEPact15 As String,  _
                    ByVal KEPactdate1 As Date,  _
                    ByVal KEPactdate2 As Date,  _
                    ByVal KEPactdate3 As Date,  _
                    ByVal KEPactdate4 As Date,  _
                    ByVal KEPactdate5 As Date,  _
                    ByVal KEPactdate6 As Date,  _
                    ByVal KEPactdate7 As Date,  _
                    ByVal KEPactdate8 As Date,  _
                    ByVal KEPactdate9 As Date,  _
                    ByVal KEPactdate10 As Date,  _
                    ByVal KEPactdate11 As Date,  _
                    ByVal KEPactdate12 As Date,  _
                    ByVal KEPactdate13 As Date,  _
                    ByVal KEPactdate14 As Date,  _
                    ByVal KEPactdate15 As Date,  _
                    ByVal KEPactMeans1 As String,  _
                    ByVal KEPactMeans2 As String,  _
                    ByVal KEPactMeans3 As String,  _
                    ByVal KEPactMeans4 As String,  _
                    ByVal KEPactMeans5 As String,  _
                    ByVal KEPactMeans6 As String,  _
                    ByVal KEPactMeans7 As String,  _
                    ByVal KEPactMeans8 As String,  _
                    ByVal KEPactMeans9 As String,  _
                    ByVal KEPactMeans10 As String,  _
                    ByVal KEPactMeans11 As String,  _
                    ByVal KEPactMeans12 As String,  _
                    ByVal KEPactMeans13 As String,  _
                    ByVal KEPactMeans14 As String,  _
                    ByVal KEPactMeans15 As String,  _
                    ByVal KEPcontact2 As String,  _
                    ByVal KEPcontactPosition2 As String,  _
                    ByVal KEPcontactName2 As String,  _
                    ByVal KEPcontactPhone2 As String,  _
                    ByVal KEPcontactFax2 As String,  _
                    ByVal KEPcontactEmail2 As String) As KEPEYRow
            Dim rowKEPEYRow As KEPEYRow = CType(Me.NewRow,KEPEYRow)
            Dim columnValuesArray() As Object = New Object() {KEPcode, KEPlicence, KEPname, KEPtradename, KEPlicencedate, KEPregnumber, KEPregdate, KEPregaddress, KEPcentraladdress, KEPpostaladdress, KEPphone, KEPfax, KEPemail, KEPwebpage, KEPwebpagegroup, KEPactivationdate, KEPconglomerateMember, KEPcapitalManagement, KEPcapitalManagementLicenceDate, KEPforexUse, KEPspotUse, KEPbinaryUse, KEPplatformUse, KEPplatformName, KEPdescriptionOfActivities, KEPinsurance, KEPinsurancedate, KEPactother, KEPcontactposition, KEPcontact, KEPcontactName, KEPcontactphone, KEPcontactFax, KEPcontactEmail, KEPauditors, KEpauditorsName, KEPauditorsPartner, KEPauditorsAddress, KEPauditorsPhone, KEPauditorsFax, KEPauditorsEmail, KEPlegal, KEPlegalName, KEPlegalPartner, KEPlegalAddress, KEPlegalPhone, KEPlegalFax, KEPlegalEmail, KEPact1, KEPact2, KEPact3, KEPact4, KEPact5, KEPact6, KEPact7, KEPact8, KEPact9, KEPact10, KEPact11, KEPact12, KEPact13, KEPact14, KEPact15, KEPactdate1, KEPactdate2, KEPactdate3, KEPactdate4, KEPactdate5, KEPactdate6, KEPactdate7, KEPactdate8, KEPactdate9, KEPactdate10, KEPactdate11, KEPactdate12, KEPactdate13, KEPactdate14, KEPactdate15, KEPactMeans1, KEPactMeans2, KEPactMeans3, KEPactMeans4, KEPactMeans5, KEPactMeans6, KEPactMeans7, KEPactMeans8, KEPactMeans9, KEPactMeans10, KEPactMeans11, KEPactMeans12, KEPactMeans13, KEPactMeans14, KEPactMeans15, KEPcontact2, KEPcontactPosition2, KEPcontactName2, KEPcontactPhone2, KEPcontactFax2, KEPcontactEmail2}
            rowKEPEYRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowKEPEYRow)
            Return rowKEPEYRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByKEPcode(ByVal KEPcode As String) As KEPEYRow
            Return CType(Me.Rows.Find(New Object() {KEPcode}),KEPEYRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As KEPEYDataTable = CType(MyBase.Clone,KEPEYDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New KEPEYDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnKEPcode = MyBase.Columns("KEPcode")
            Me.columnKEPlicence = MyBase.Columns("KEPlicence")
            Me.columnKEPname = MyBase.Columns("KEPname")
            Me.columnKEPtradename = MyBase.Columns("KEPtradename")
            Me.columnKEPlicencedate = MyBase.Columns("KEPlicencedate")
            Me.columnKEPregnumber = MyBase.Columns("KEPregnumber")
            Me.columnKEPregdate = MyBase.Columns("KEPregdate")
            Me.columnKEPregaddress = MyBase.Columns("KEPregaddress")
            Me.columnKEPcentraladdress = MyBase.Columns("KEPcentraladdress")
            Me.columnKEPpostaladdress = MyBase.Columns("KEPpostaladdress")
            Me.columnKEPphone = MyBase.Columns("KEPphone")
            Me.columnKEPfax = MyBase.Columns("KEPfax")
            Me.columnKEPemail = MyBase.Columns("KEPemail")
            Me.columnKEPwebpage = MyBase.Columns("KEPwebpage")
            Me.columnKEPwebpagegroup = MyBase.Columns("KEPwebpagegroup")
            Me.columnKEPactivationdate = MyBase.Columns("KEPactivationdate")
            Me.columnKEPconglomerateMember = MyBase.Columns("KEPconglomerateMember")
            Me.columnKEPcapitalManagement = MyBase.Columns("KEPcapitalManagement")
            Me.columnKEPcapitalManagementLicenceDate = MyBase.Columns("KEPcapitalManagementLicenceDate")
            Me.columnKEPforexUse = MyBase.Columns("KEPforexUse")
            Me.columnKEPspotUse = MyBase.Columns("KEPspotUse")
            Me.columnKEPbinaryUse = MyBase.Columns("KEPbinaryUse")
            Me.columnKEPplatformUse = MyBase.Columns("KEPplatformUse")
            Me.columnKEPplatformName = MyBase.Columns("KEPplatformName")
            Me.columnKEPdescriptionOfActivities = MyBase.Columns("KEPdescriptionOfActivities")
            Me.columnKEPinsurance = MyBase.Columns("KEPinsurance")
            Me.columnKEPinsurancedate = MyBase.Columns("KEPinsurancedate")
            Me.columnKEPactother = MyBase.Columns("KEPactother")
            Me.columnKEPcontactposition = MyBase.Columns("KEPcontactposition")
            Me.columnKEPcontact = MyBase.Columns("KEPcontact")
            Me.columnKEPcontactName = MyBase.Columns("KEPcontactName")
            Me.columnKEPcontactphone = MyBase.Columns("KEPcontactphone")
            Me.columnKEPcontactFax = MyBase.Columns("KEPcontactFax")
            Me.columnKEPcontactEmail = MyBase.Columns("KEPcontactEmail")
            Me.columnKEPauditors = MyBase.Columns("KEPauditors")
            Me.columnKEpauditorsName = MyBase.Columns("KEpauditorsName")
            Me.columnKEPauditorsPartner = MyBase.Columns("KEPauditorsPartner")
            Me.columnKEPauditorsAddress = MyBase.Columns("KEPauditorsAddress")
            Me.columnKEPauditorsPhone = MyBase.Columns("KEPauditorsPhone")
            Me.columnKEPauditorsFax = MyBase.Columns("KEPauditorsFax")
            Me.columnKEPauditorsEmail = MyBase.Columns("KEPauditorsEmail")
            Me.columnKEPlegal = MyBase.Columns("KEPlegal")
            Me.columnKEPlegalName = MyBase.Columns("KEPlegalName")
            Me.columnKEPlegalPartner = MyBase.Columns("KEPlegalPartner")
            Me.columnKEPlegalAddress = MyBase.Columns("KEPlegalAddress")
            Me.columnKEPlegalPhone = MyBase.Columns("KEPlegalPhone")
            Me.columnKEPlegalFax = MyBase.Columns("KEPlegalFax")
            Me.columnKEPlegalEmail = MyBase.Columns("KEPlegalEmail")
            Me.columnKEPact1 = MyBase.Columns("KEPact1")
            Me.columnKEPact2 = MyBase.Columns("KEPact2")
            Me.columnKEPact3 = MyBase.Columns("KEPact3")
            Me.columnKEPact4 = MyBase.Columns("KEPact4")
            Me.columnKEPact5 = MyBase.Columns("KEPact5")
            Me.columnKEPact6 = MyBase.Columns("KEPact6")
            Me.columnKEPact7 = MyBase.Columns("KEPact7")
            Me.columnKEPact8 = MyBase.Columns("KEPact8")
            Me.columnKEPact9 = MyBase.Columns("KEPact9")
            Me.columnKEPact10 = MyBase.Columns("KEPact10")
            Me.columnKEPact11 = MyBase.Columns("KEPact11")
            Me.columnKEPact12 = MyBase.Columns("KEPact12")
            Me.columnKEPact13 = MyBase.Columns("KEPact13")
            Me.columnKEPact14 = MyBase.Columns("KEPact14")
            Me.columnKEPact15 = MyBase.Columns("KEPact15")
            Me.columnKEPactdate1 = MyBase.Columns("KEPactdate1")
            Me.columnKEPactdate2 = MyBase.Columns("KEPactdate2")
            Me.columnKEPactdate3 = MyBase.Columns("KEPactdate3")
            Me.columnKEPactdate4 = MyBase.Columns("KEPactdate4")
            Me.columnKEPactdate5 = MyBase.Columns("KEPactdate5")
            Me.columnKEPactdate6 = MyBase.Columns("KEPactdate6")
            Me.columnKEPactdate7 = MyBase.Columns("KEPactdate7")
            Me.columnKEPactdate8 = MyBase.Columns("KEPactdate8")
            Me.columnKEPactdate9 = MyBase.Columns("KEPactdate9")
            Me.columnKEPactdate10 = MyBase.Columns("KEPactdate10")
            Me.columnKEPactdate11 = MyBase.Columns("KEPactdate11")
            Me.columnKEPactdate12 = MyBase.Columns("KEPactdate12")
            Me.columnKEPactdate13 = MyBase.Columns("KEPactdate13")
            Me.columnKEPactdate14 = MyBase.Columns("KEPactdate14")
            Me.columnKEPactdate15 = MyBase.Columns("KEPactdate15")
            Me.columnKEPactMeans1 = MyBase.Columns("KEPactMeans1")
            Me.columnKEPactMeans2 = MyBase.Columns("KEPactMeans2")
            Me.columnKEPactMeans3 = MyBase.Columns("KEPactMeans3")
            Me.columnKEPactMeans4 = MyBase.Columns("KEPactMeans4")
            Me.columnKEPactMeans5 = MyBase.Columns("KEPactMeans5")
            Me.columnKEPactMeans6 = MyBase.Columns("KEPactMeans6")
            Me.columnKEPactMeans7 = MyBase.Columns("KEPactMeans7")
            Me.columnKEPactMeans8 = MyBase.Columns("KEPactMeans8")
            Me.columnKEPactMeans9 = MyBase.Columns("KEPactMeans9")
            Me.columnKEPactMeans10 = MyBase.Columns("KEPactMeans10")
            Me.columnKEPactMeans11 = MyBase.Columns("KEPactMeans11")
            Me.columnKEPactMeans12 = MyBase.Columns("KEPactMeans12")
            Me.columnKEPactMeans13 = MyBase.Columns("KEPactMeans13")
            Me.columnKEPactMeans14 = MyBase.Columns("KEPactMeans14")
            Me.columnKEPactMeans15 = MyBase.Columns("KEPactMeans15")
            Me.columnKEPcontact2 = MyBase.Columns("KEPcontact2")
            Me.columnKEPcontactPosition2 = MyBase.Columns("KEPcontactPosition2")
            Me.columnKEPcontactName2 = MyBase.Columns("KEPcontactName2")
            Me.columnKEPcontactPhone2 = MyBase.Columns("KEPcontactPhone2")
            Me.columnKEPcontactFax2 = MyBase.Columns("KEPcontactFax2")
            Me.columnKEPcontactEmail2 = MyBase.Columns("KEPcontactEmail2")
        End Sub
        
    End Class
    
End Class
