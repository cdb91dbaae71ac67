' A caller of both libraries: CIF_SEC keeps firms and their activities.
Imports CIF_SEC_Client

Module Program

    Function Main(args As String()) As Integer
        If args.Length <> 3 Then
            Console.WriteLine("usage: Example CODE NAME FILE")
            Return 2
        End If
        Try
            Dim ds As New CIF_SEC
            Dim firm = ds.KEPEY.NewKEPEYRow()
            firm.KEPcode = args(0)
            firm.KEPname = args(1)
            ds.KEPEY.AddKEPEYRow(firm)
            Dim activity = ds.Activities.NewActivitiesRow()
            activity.BRAname = args(1)
            activity.BRArecID = 1
            ds.Activities.AddActivitiesRow(activity)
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
