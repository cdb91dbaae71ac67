' A caller of both libraries: CIF_SEC keeps firms and their activities; Daldevik.Xades signs,
' validates, upgrades and removes signatures.
Imports CIF_SEC_Client
Imports Daldevik.Xades

Module Program

    Function Main(args As String()) As Integer
        Try
            ' With no arguments the key is empty, no case matches, and the usage check below exits
            ' with 2.
            Select Case If(args.Length = 0, "", args(0))
                Case "sign"
                    Dim result As String = Nothing
                    ' Sign reports its message through result; the exit code is 0 when it signed
                    ' and 1 otherwise.
                    Dim signed = New Signer().Sign(args(1), args(2), result)
                    Console.WriteLine(result)
                    Return If(signed, 0, 1)
                Case "validate", "upgrade", "remove"
                    Dim validator As IValidator = New Validator()
                    Dim result As String = Nothing
                    Dim code As Integer
                    If args(0) = "validate" Then
                        validator.ValidateSignature(args(1), result, code)
                    ElseIf args(0) = "upgrade" Then
                        validator.UpgradeSignature(args(1), result, code)
                    Else
                        validator.RemoveSignature(args(1), args(2), result, code)
                    End If
                    Console.WriteLine(result)
                    Console.WriteLine("error code {0}", code)
                    ' The validator's code becomes the process exit code as it stands.
                    Return code
            End Select
            ' Any other first word is taken as a firm code, with the name and the output file
            ' after it: Example K1 Acme out.xml prints Acme and then 1 activity.
            If args.Length <> 3 Then
                Console.WriteLine("usage: Example CODE NAME FILE | sign SRC DEST | validate FILE | upgrade FILE | remove SRC DEST")
                Return 2
            End If

            Dim ds As New CIF_SEC
            Dim firm = ds.KEPEY.NewKEPEYRow()
            firm.KEPcode = args(0)
            firm.KEPname = args(1)
            ds.KEPEY.AddKEPEYRow(firm)
            Dim activity = ds.Activities.NewActivitiesRow()
            activity.BRAname = args(1)
            activity.BRArecID = 1
            ds.Activities.AddActivitiesRow(activity)
            ' The schema is written into the file beside the rows that the round trip below reads
            ' back into a fresh dataset.
            ds.WriteXml(args(2), XmlWriteMode.WriteSchema)

            Dim back As New CIF_SEC
            back.ReadXml(args(2))
            Console.WriteLine(back.KEPEY.FindByKEPcode(args(0)).KEPname)
            Console.WriteLine("{0} activity", back.Activities.Count)
            Return 0
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Return 1
        End Try
    End Function

End Module
