' Stand-in for System.Security's X509Certificate2UI, which Mono leaves unimplemented: a plain WinForms
' dialog that lists the certificates (subject, issuer, expiry) with OK and Cancel and returns the selection.
Imports System.Windows.Forms

Namespace System.Security.Cryptography.X509Certificates
    Public Enum X509SelectionFlag
        SingleSelection = 0
        MultiSelection = 1
    End Enum

    Public NotInheritable Class X509Certificate2UI
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The Windows dialog behind X509Certificate2UI lets the user open a certificate's
        ''' properties before choosing; this form offers no such view, only its three columns.
        ''' </summary>
        Public Shared Function SelectFromCollection(ByVal certificates As X509Certificate2Collection, ByVal title As String, ByVal message As String, ByVal selectionFlag As X509SelectionFlag) As X509Certificate2Collection
            Dim selected As New X509Certificate2Collection
            Using form As New Form With {.Text = title, .Width = 640, .Height = 360, .StartPosition = FormStartPosition.CenterScreen}
                Dim list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True,
                                               .MultiSelect = selectionFlag = X509SelectionFlag.MultiSelection, .HideSelection = False}
                list.Columns.Add("Issued to", 220)
                list.Columns.Add("Issued by", 220)
                list.Columns.Add("Expires", 120)
                For Each certificate In certificates
                    list.Items.Add(New ListViewItem({certificate.GetNameInfo(X509NameType.SimpleName, False),
                                                     certificate.GetNameInfo(X509NameType.SimpleName, True),
                                                     certificate.NotAfter.ToShortDateString()}) With {.Tag = certificate})
                Next
                Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
                Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
                buttons.Controls.AddRange({cancel, ok})
                form.Controls.Add(list)
                form.Controls.Add(New Label With {.Text = message, .Dock = DockStyle.Top})
                form.Controls.Add(buttons)
                form.AcceptButton = ok
                form.CancelButton = cancel
                If form.ShowDialog() = DialogResult.OK Then
                    For Each item As ListViewItem In list.SelectedItems
                        selected.Add(DirectCast(item.Tag, X509Certificate2))
                    Next
                End If
            End Using
            Return selected
        End Function
    End Class
End Namespace
