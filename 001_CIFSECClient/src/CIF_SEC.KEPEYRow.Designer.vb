Option Strict Off
Option Explicit On

Partial Public Class CIF_SEC
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KEPEYRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPemail() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPemailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPemail' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPemailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPwebpage() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPwebpageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPwebpage' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPwebpageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPwebpagegroup() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPwebpagegroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPwebpagegroup' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPwebpagegroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactivationdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactivationdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactivationdate' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactivationdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPconglomerateMember() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPconglomerateMemberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPconglomerateMember' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPconglomerateMemberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcapitalManagement() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcapitalManagementColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcapitalManagement' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcapitalManagementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcapitalManagementLicenceDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcapitalManagementLicenceDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcapitalManagementLicenceDate' in table 'KEPEY' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcapitalManagementLicenceDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPforexUse() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPforexUseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPforexUse' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPforexUseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPspotUse() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPspotUseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPspotUse' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPspotUseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPbinaryUse() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPbinaryUseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPbinaryUse' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPbinaryUseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPplatformUse() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPplatformUseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPplatformUse' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPplatformUseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPplatformName() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPplatformNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPplatformName' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPplatformNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPdescriptionOfActivities() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPdescriptionOfActivitiesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPdescriptionOfActivities' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPdescriptionOfActivitiesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPinsurance() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPinsuranceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPinsurance' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPinsuranceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPinsurancedate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPinsurancedateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPinsurancedate' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPinsurancedateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPactother() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPactotherColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPactother' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPactotherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontactposition() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontactpositionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontactposition' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontactpositionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontact() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontactColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontact' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontactColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontactName() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontactNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontactName' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontactNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontactphone() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontactphoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontactphone' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontactphoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontactFax() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontactFaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontactFax' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontactFaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPcontactEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPcontactEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPcontactEmail' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPcontactEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPauditors() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPauditorsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPauditors' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPauditorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEpauditorsName() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEpauditorsNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEpauditorsName' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEpauditorsNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPauditorsPartner() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPauditorsPartnerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPauditorsPartner' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPauditorsPartnerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPauditorsAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPauditorsAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPauditorsAddress' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPauditorsAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPauditorsPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPauditorsPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPauditorsPhone' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPauditorsPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPauditorsFax() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPauditorsFaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPauditorsFax' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPauditorsFaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPauditorsEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPauditorsEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPauditorsEmail' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPauditorsEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPlegal() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPlegalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPlegal' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPlegalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPlegalName() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPlegalNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPlegalName' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPlegalNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPlegalPartner() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPlegalPartnerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPlegalPartner' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPlegalPartnerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPlegalAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPlegalAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPlegalAddress' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPlegalAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPlegalPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPlegalPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPlegalPhone' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPlegalPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPlegalFax() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPlegalFaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPlegalFax' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPlegalFaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPlegalEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPlegalEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPlegalEmail' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPlegalEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact1() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact1' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact2() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact2' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact3() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact3' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact4() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact4' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact5() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact5' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact6() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact6' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact7() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact7' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEPact8() As String
            Get
                Try 
                    Return CType(Me(Me.tableKEPEY.KEPact8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KEPact8' in table 'KEPEY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKEPEY.KEPact8Column) = value
            End Set
        End Property
        
    End Class
    
End Class
