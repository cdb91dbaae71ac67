Partial Public Class CIF_SEC
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KEPEYRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPlicencedateNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPlicencedateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPlicencedateNull()
            Me(Me.tableKEPEY.KEPlicencedateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPregnumberNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPregnumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPregnumberNull()
            Me(Me.tableKEPEY.KEPregnumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPregdateNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPregdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPregdateNull()
            Me(Me.tableKEPEY.KEPregdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPregaddressNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPregaddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPregaddressNull()
            Me(Me.tableKEPEY.KEPregaddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcentraladdressNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcentraladdressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcentraladdressNull()
            Me(Me.tableKEPEY.KEPcentraladdressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPpostaladdressNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPpostaladdressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPpostaladdressNull()
            Me(Me.tableKEPEY.KEPpostaladdressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPphoneNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPphoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPphoneNull()
            Me(Me.tableKEPEY.KEPphoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPfaxNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPfaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPfaxNull()
            Me(Me.tableKEPEY.KEPfaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPemailNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPemailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPemailNull()
            Me(Me.tableKEPEY.KEPemailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPwebpageNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPwebpageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPwebpageNull()
            Me(Me.tableKEPEY.KEPwebpageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPwebpagegroupNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPwebpagegroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPwebpagegroupNull()
            Me(Me.tableKEPEY.KEPwebpagegroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactivationdateNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactivationdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactivationdateNull()
            Me(Me.tableKEPEY.KEPactivationdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPconglomerateMemberNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPconglomerateMemberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPconglomerateMemberNull()
            Me(Me.tableKEPEY.KEPconglomerateMemberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcapitalManagementNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcapitalManagementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcapitalManagementNull()
            Me(Me.tableKEPEY.KEPcapitalManagementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcapitalManagementLicenceDateNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcapitalManagementLicenceDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcapitalManagementLicenceDateNull()
            Me(Me.tableKEPEY.KEPcapitalManagementLicenceDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPforexUseNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPforexUseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPforexUseNull()
            Me(Me.tableKEPEY.KEPforexUseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPspotUseNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPspotUseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPspotUseNull()
            Me(Me.tableKEPEY.KEPspotUseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPbinaryUseNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPbinaryUseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPbinaryUseNull()
            Me(Me.tableKEPEY.KEPbinaryUseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPplatformUseNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPplatformUseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPplatformUseNull()
            Me(Me.tableKEPEY.KEPplatformUseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPplatformNameNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPplatformNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPplatformNameNull()
            Me(Me.tableKEPEY.KEPplatformNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPdescriptionOfActivitiesNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPdescriptionOfActivitiesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPdescriptionOfActivitiesNull()
            Me(Me.tableKEPEY.KEPdescriptionOfActivitiesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPinsuranceNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPinsuranceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPinsuranceNull()
            Me(Me.tableKEPEY.KEPinsuranceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPinsurancedateNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPinsurancedateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPinsurancedateNull()
            Me(Me.tableKEPEY.KEPinsurancedateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactotherNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactotherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactotherNull()
            Me(Me.tableKEPEY.KEPactotherColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontactpositionNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontactpositionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontactpositionNull()
            Me(Me.tableKEPEY.KEPcontactpositionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontactNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontactColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontactNull()
            Me(Me.tableKEPEY.KEPcontactColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontactNameNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontactNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontactNameNull()
            Me(Me.tableKEPEY.KEPcontactNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontactphoneNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontactphoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontactphoneNull()
            Me(Me.tableKEPEY.KEPcontactphoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontactFaxNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontactFaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontactFaxNull()
            Me(Me.tableKEPEY.KEPcontactFaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPcontactEmailNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPcontactEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPcontactEmailNull()
            Me(Me.tableKEPEY.KEPcontactEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPauditorsNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPauditorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPauditorsNull()
            Me(Me.tableKEPEY.KEPauditorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEpauditorsNameNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEpauditorsNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEpauditorsNameNull()
            Me(Me.tableKEPEY.KEpauditorsNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPauditorsPartnerNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPauditorsPartnerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPauditorsPartnerNull()
            Me(Me.tableKEPEY.KEPauditorsPartnerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPauditorsAddressNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPauditorsAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPauditorsAddressNull()
            Me(Me.tableKEPEY.KEPauditorsAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPauditorsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPauditorsPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPauditorsPhoneNull()
            Me(Me.tableKEPEY.KEPauditorsPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPauditorsFaxNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPauditorsFaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPauditorsFaxNull()
            Me(Me.tableKEPEY.KEPauditorsFaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPauditorsEmailNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPauditorsEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPauditorsEmailNull()
            Me(Me.tableKEPEY.KEPauditorsEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPlegalNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPlegalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPlegalNull()
            Me(Me.tableKEPEY.KEPlegalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPlegalNameNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPlegalNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPlegalNameNull()
            Me(Me.tableKEPEY.KEPlegalNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPlegalPartnerNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPlegalPartnerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPlegalPartnerNull()
            Me(Me.tableKEPEY.KEPlegalPartnerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPlegalAddressNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPlegalAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPlegalAddressNull()
            Me(Me.tableKEPEY.KEPlegalAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPlegalPhoneNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPlegalPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPlegalPhoneNull()
            Me(Me.tableKEPEY.KEPlegalPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPlegalFaxNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPlegalFaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPlegalFaxNull()
            Me(Me.tableKEPEY.KEPlegalFaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPlegalEmailNull() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPlegalEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPlegalEmailNull()
            Me(Me.tableKEPEY.KEPlegalEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact1Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact1Null()
            Me(Me.tableKEPEY.KEPact1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact2Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact2Null()
            Me(Me.tableKEPEY.KEPact2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact3Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact3Null()
            Me(Me.tableKEPEY.KEPact3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact4Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact4Null()
            Me(Me.tableKEPEY.KEPact4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact5Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact5Null()
            Me(Me.tableKEPEY.KEPact5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact6Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact6Null()
            Me(Me.tableKEPEY.KEPact6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact7Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact7Null()
            Me(Me.tableKEPEY.KEPact7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact8Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact8Null()
            Me(Me.tableKEPEY.KEPact8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact9Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact9Null()
            Me(Me.tableKEPEY.KEPact9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact10Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact10Null()
            Me(Me.tableKEPEY.KEPact10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact11Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact11Null()
            Me(Me.tableKEPEY.KEPact11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact12Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact12Null()
            Me(Me.tableKEPEY.KEPact12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact13Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact13Null()
            Me(Me.tableKEPEY.KEPact13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact14Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact14Null()
            Me(Me.tableKEPEY.KEPact14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPact15Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPact15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPact15Null()
            Me(Me.tableKEPEY.KEPact15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate1Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate1Null()
            Me(Me.tableKEPEY.KEPactdate1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate2Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate2Null()
            Me(Me.tableKEPEY.KEPactdate2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate3Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate3Null()
            Me(Me.tableKEPEY.KEPactdate3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate4Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate4Null()
            Me(Me.tableKEPEY.KEPactdate4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate5Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate5Null()
            Me(Me.tableKEPEY.KEPactdate5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate6Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate6Null()
            Me(Me.tableKEPEY.KEPactdate6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate7Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate7Null()
            Me(Me.tableKEPEY.KEPactdate7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate8Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate8Null()
            Me(Me.tableKEPEY.KEPactdate8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate9Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate9Null()
            Me(Me.tableKEPEY.KEPactdate9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate10Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate10Null()
            Me(Me.tableKEPEY.KEPactdate10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEPactdate11Null() As Boolean
            Return Me.IsNull(Me.tableKEPEY.KEPactdate11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEPactdate11Null()
            Me(Me.tableKEPEY.KEPactdate11Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
