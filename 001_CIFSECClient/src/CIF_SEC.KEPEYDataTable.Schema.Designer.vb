Option Strict Off
Option Explicit On

Partial Public Class CIF_SEC
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KEPEYDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnKEPcode = New Global.System.Data.DataColumn("KEPcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcode)
            Me.columnKEPlicence = New Global.System.Data.DataColumn("KEPlicence", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPlicence)
            Me.columnKEPname = New Global.System.Data.DataColumn("KEPname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPname)
            Me.columnKEPtradename = New Global.System.Data.DataColumn("KEPtradename", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPtradename)
            Me.columnKEPlicencedate = New Global.System.Data.DataColumn("KEPlicencedate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPlicencedate)
            Me.columnKEPregnumber = New Global.System.Data.DataColumn("KEPregnumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPregnumber)
            Me.columnKEPregdate = New Global.System.Data.DataColumn("KEPregdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPregdate)
            Me.columnKEPregaddress = New Global.System.Data.DataColumn("KEPregaddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPregaddress)
            Me.columnKEPcentraladdress = New Global.System.Data.DataColumn("KEPcentraladdress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcentraladdress)
            Me.columnKEPpostaladdress = New Global.System.Data.DataColumn("KEPpostaladdress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPpostaladdress)
            Me.columnKEPphone = New Global.System.Data.DataColumn("KEPphone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPphone)
            Me.columnKEPfax = New Global.System.Data.DataColumn("KEPfax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPfax)
            Me.columnKEPemail = New Global.System.Data.DataColumn("KEPemail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPemail)
            Me.columnKEPwebpage = New Global.System.Data.DataColumn("KEPwebpage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPwebpage)
            Me.columnKEPwebpagegroup = New Global.System.Data.DataColumn("KEPwebpagegroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPwebpagegroup)
            Me.columnKEPactivationdate = New Global.System.Data.DataColumn("KEPactivationdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactivationdate)
            Me.columnKEPconglomerateMember = New Global.System.Data.DataColumn("KEPconglomerateMember", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPconglomerateMember)
            Me.columnKEPcapitalManagement = New Global.System.Data.DataColumn("KEPcapitalManagement", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcapitalManagement)
            Me.columnKEPcapitalManagementLicenceDate = New Global.System.Data.DataColumn("KEPcapitalManagementLicenceDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcapitalManagementLicenceDate)
            Me.columnKEPforexUse = New Global.System.Data.DataColumn("KEPforexUse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPforexUse)
            Me.columnKEPspotUse = New Global.System.Data.DataColumn("KEPspotUse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPspotUse)
            Me.columnKEPbinaryUse = New Global.System.Data.DataColumn("KEPbinaryUse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPbinaryUse)
            Me.columnKEPplatformUse = New Global.System.Data.DataColumn("KEPplatformUse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPplatformUse)
            Me.columnKEPplatformName = New Global.System.Data.DataColumn("KEPplatformName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPplatformName)
            Me.columnKEPdescriptionOfActivities = New Global.System.Data.DataColumn("KEPdescriptionOfActivities", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPdescriptionOfActivities)
            Me.columnKEPinsurance = New Global.System.Data.DataColumn("KEPinsurance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPinsurance)
            Me.columnKEPinsurancedate = New Global.System.Data.DataColumn("KEPinsurancedate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPinsurancedate)
            Me.columnKEPactother = New Global.System.Data.DataColumn("KEPactother", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactother)
            Me.columnKEPcontactposition = New Global.System.Data.DataColumn("KEPcontactposition", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontactposition)
            Me.columnKEPcontact = New Global.System.Data.DataColumn("KEPcontact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontact)
            Me.columnKEPcontactName = New Global.System.Data.DataColumn("KEPcontactName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontactName)
            Me.columnKEPcontactphone = New Global.System.Data.DataColumn("KEPcontactphone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontactphone)
            Me.columnKEPcontactFax = New Global.System.Data.DataColumn("KEPcontactFax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontactFax)
            Me.columnKEPcontactEmail = New Global.System.Data.DataColumn("KEPcontactEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontactEmail)
            Me.columnKEPauditors = New Global.System.Data.DataColumn("KEPauditors", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPauditors)
            Me.columnKEpauditorsName = New Global.System.Data.DataColumn("KEpauditorsName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEpauditorsName)
            Me.columnKEPauditorsPartner = New Global.System.Data.DataColumn("KEPauditorsPartner", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPauditorsPartner)
            Me.columnKEPauditorsAddress = New Global.System.Data.DataColumn("KEPauditorsAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPauditorsAddress)
            Me.columnKEPauditorsPhone = New Global.System.Data.DataColumn("KEPauditorsPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPauditorsPhone)
            Me.columnKEPauditorsFax = New Global.System.Data.DataColumn("KEPauditorsFax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPauditorsFax)
            Me.columnKEPauditorsEmail = New Global.System.Data.DataColumn("KEPauditorsEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPauditorsEmail)
            Me.columnKEPlegal = New Global.System.Data.DataColumn("KEPlegal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPlegal)
            Me.columnKEPlegalName = New Global.System.Data.DataColumn("KEPlegalName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPlegalName)
            Me.columnKEPlegalPartner = New Global.System.Data.DataColumn("KEPlegalPartner", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPlegalPartner)
            Me.columnKEPlegalAddress = New Global.System.Data.DataColumn("KEPlegalAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPlegalAddress)
            Me.columnKEPlegalPhone = New Global.System.Data.DataColumn("KEPlegalPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPlegalPhone)
            Me.columnKEPlegalFax = New Global.System.Data.DataColumn("KEPlegalFax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPlegalFax)
            Me.columnKEPlegalEmail = New Global.System.Data.DataColumn("KEPlegalEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPlegalEmail)
            Me.columnKEPact1 = New Global.System.Data.DataColumn("KEPact1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact1)
            Me.columnKEPact2 = New Global.System.Data.DataColumn("KEPact2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact2)
            Me.columnKEPact3 = New Global.System.Data.DataColumn("KEPact3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact3)
            Me.columnKEPact4 = New Global.System.Data.DataColumn("KEPact4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact4)
            Me.columnKEPact5 = New Global.System.Data.DataColumn("KEPact5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact5)
            Me.columnKEPact6 = New Global.System.Data.DataColumn("KEPact6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact6)
            Me.columnKEPact7 = New Global.System.Data.DataColumn("KEPact7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact7)
            Me.columnKEPact8 = New Global.System.Data.DataColumn("KEPact8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact8)
            Me.columnKEPact9 = New Global.System.Data.DataColumn("KEPact9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact9)
            Me.columnKEPact10 = New Global.System.Data.DataColumn("KEPact10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact10)
            Me.columnKEPact11 = New Global.System.Data.DataColumn("KEPact11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact11)
            Me.columnKEPact12 = New Global.System.Data.DataColumn("KEPact12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact12)
            Me.columnKEPact13 = New Global.System.Data.DataColumn("KEPact13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact13)
            Me.columnKEPact14 = New Global.System.Data.DataColumn("KEPact14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact14)
            Me.columnKEPact15 = New Global.System.Data.DataColumn("KEPact15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPact15)
            Me.columnKEPactdate1 = New Global.System.Data.DataColumn("KEPactdate1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate1)
            Me.columnKEPactdate2 = New Global.System.Data.DataColumn("KEPactdate2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate2)
            Me.columnKEPactdate3 = New Global.System.Data.DataColumn("KEPactdate3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate3)
            Me.columnKEPactdate4 = New Global.System.Data.DataColumn("KEPactdate4", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate4)
            Me.columnKEPactdate5 = New Global.System.Data.DataColumn("KEPactdate5", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate5)
            Me.columnKEPactdate6 = New Global.System.Data.DataColumn("KEPactdate6", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate6)
            Me.columnKEPactdate7 = New Global.System.Data.DataColumn("KEPactdate7", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate7)
            Me.columnKEPactdate8 = New Global.System.Data.DataColumn("KEPactdate8", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate8)
            Me.columnKEPactdate9 = New Global.System.Data.DataColumn("KEPactdate9", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate9)
            Me.columnKEPactdate10 = New Global.System.Data.DataColumn("KEPactdate10", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate10)
            Me.columnKEPactdate11 = New Global.System.Data.DataColumn("KEPactdate11", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate11)
            Me.columnKEPactdate12 = New Global.System.Data.DataColumn("KEPactdate12", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate12)
            Me.columnKEPactdate13 = New Global.System.Data.DataColumn("KEPactdate13", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate13)
            Me.columnKEPactdate14 = New Global.System.Data.DataColumn("KEPactdate14", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate14)
            Me.columnKEPactdate15 = New Global.System.Data.DataColumn("KEPactdate15", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactdate15)
            Me.columnKEPactMeans1 = New Global.System.Data.DataColumn("KEPactMeans1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans1)
            Me.columnKEPactMeans2 = New Global.System.Data.DataColumn("KEPactMeans2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans2)
            Me.columnKEPactMeans3 = New Global.System.Data.DataColumn("KEPactMeans3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans3)
            Me.columnKEPactMeans4 = New Global.System.Data.DataColumn("KEPactMeans4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans4)
            Me.columnKEPactMeans5 = New Global.System.Data.DataColumn("KEPactMeans5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans5)
            Me.columnKEPactMeans6 = New Global.System.Data.DataColumn("KEPactMeans6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans6)
            Me.columnKEPactMeans7 = New Global.System.Data.DataColumn("KEPactMeans7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans7)
            Me.columnKEPactMeans8 = New Global.System.Data.DataColumn("KEPactMeans8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans8)
            Me.columnKEPactMeans9 = New Global.System.Data.DataColumn("KEPactMeans9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans9)
            Me.columnKEPactMeans10 = New Global.System.Data.DataColumn("KEPactMeans10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans10)
            Me.columnKEPactMeans11 = New Global.System.Data.DataColumn("KEPactMeans11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans11)
            Me.columnKEPactMeans12 = New Global.System.Data.DataColumn("KEPactMeans12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans12)
            Me.columnKEPactMeans13 = New Global.System.Data.DataColumn("KEPactMeans13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans13)
            Me.columnKEPactMeans14 = New Global.System.Data.DataColumn("KEPactMeans14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans14)
            Me.columnKEPactMeans15 = New Global.System.Data.DataColumn("KEPactMeans15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPactMeans15)
            Me.columnKEPcontact2 = New Global.System.Data.DataColumn("KEPcontact2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontact2)
            Me.columnKEPcontactPosition2 = New Global.System.Data.DataColumn("KEPcontactPosition2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontactPosition2)
            Me.columnKEPcontactName2 = New Global.System.Data.DataColumn("KEPcontactName2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontactName2)
            Me.columnKEPcontactPhone2 = New Global.System.Data.DataColumn("KEPcontactPhone2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontactPhone2)
            Me.columnKEPcontactFax2 = New Global.System.Data.DataColumn("KEPcontactFax2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontactFax2)
            Me.columnKEPcontactEmail2 = New Global.System.Data.DataColumn("KEPcontactEmail2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEPcontactEmail2)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnKEPcode}, true))
            Me.columnKEPcode.AllowDBNull = false
            Me.columnKEPcode.Unique = true
            Me.columnKEPcode.MaxLength = 2
            Me.columnKEPlicence.MaxLength = 20
            Me.columnKEPname.MaxLength = 100
            Me.columnKEPtradename.MaxLength = 250
            Me.columnKEPregnumber.MaxLength = 20
            Me.columnKEPregaddress.MaxLength = 250
            Me.columnKEPcentraladdress.MaxLength = 250
            Me.columnKEPpostaladdress.MaxLength = 250
            Me.columnKEPphone.MaxLength = 20
            Me.columnKEPfax.MaxLength = 20
            Me.columnKEPemail.MaxLength = 50
            Me.columnKEPwebpage.MaxLength = 250
            Me.columnKEPwebpagegroup.MaxLength = 250
            Me.columnKEPconglomerateMember.MaxLength = 3
            Me.columnKEPcapitalManagement.MaxLength = 3
            Me.columnKEPforexUse.MaxLength = 3
            Me.columnKEPspotUse.MaxLength = 3
            Me.columnKEPbinaryUse.MaxLength = 3
            Me.columnKEPplatformUse.MaxLength = 3
            Me.columnKEPplatformName.MaxLength = 250
            Me.columnKEPdescriptionOfActivities.MaxLength = 250
            Me.columnKEPinsurance.MaxLength = 3
            Me.columnKEPactother.MaxLength = 250
            Me.columnKEPcontactposition.MaxLength = 50
            Me.columnKEPcontact.MaxLength = 50
            Me.columnKEPcontactName.MaxLength = 50
            Me.columnKEPcontactphone.MaxLength = 20
            Me.columnKEPcontactFax.MaxLength = 20
            Me.columnKEPcontactEmail.MaxLength = 50
            Me.columnKEPauditors.MaxLength = 20
            Me.columnKEpauditorsName.MaxLength = 100
            Me.columnKEPauditorsPartner.MaxLength = 50
            Me.columnKEPauditorsAddress.MaxLength = 250
            Me.columnKEPauditorsPhone.MaxLength = 20
            Me.columnKEPauditorsFax.MaxLength = 20
            Me.columnKEPauditorsEmail.MaxLength = 50
            Me.columnKEPlegal.MaxLength = 20
            Me.columnKEPlegalName.MaxLength = 100
            Me.columnKEPlegalPartner.MaxLength = 50
            Me.columnKEPlegalAddress.MaxLength = 250
            Me.columnKEPlegalPhone.MaxLength = 20
            Me.columnKEPlegalFax.MaxLength = 20
            Me.columnKEPlegalEmail.MaxLength = 50
            Me.columnKEPcontact2.MaxLength = 50
            Me.columnKEPcontactPosition2.MaxLength = 50
            Me.columnKEPcontactName2.MaxLength = 50
            Me.columnKEPcontactPhone2.MaxLength = 20
            Me.columnKEPcontactFax2.MaxLength = 20
            Me.columnKEPcontactEmail2.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewKEPEYRow() As KEPEYRow
            Return CType(Me.NewRow,KEPEYRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New KEPEYRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(KEPEYRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.KEPEYRowChangedEvent) Is Nothing) Then
                RaiseEvent KEPEYRowChanged(Me, New KEPEYRowChangeEvent(CType(e.Row,KEPEYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.KEPEYRowChangingEvent) Is Nothing) Then
                RaiseEvent KEPEYRowChanging(Me, New KEPEYRowChangeEvent(CType(e.Row,KEPEYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.KEPEYRowDeletedEvent) Is Nothing) Then
                RaiseEvent KEPEYRowDeleted(Me, New KEPEYRowChangeEvent(CType(e.Row,KEPEYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.KEPEYRowDeletingEvent) Is Nothing) Then
                RaiseEvent KEPEYRowDeleting(Me, New KEPEYRowChangeEvent(CType(e.Row,KEPEYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveKEPEYRow(ByVal row As KEPEYRow)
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
            attribute2.FixedValue = "KEPEYDataTable"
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
    
End Class
