Imports System.Data
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports CIF_SEC_Client

Public Class CifSecTests

    ' Calls the typed AddXRow overload that takes every field, with short values of each field's type.
    Private Shared Function AddWithEveryField(table As DataTable, methodName As String, first As Object) As DataRow
        ' Picks the first public AddXRow overload with more than one parameter. The Length > 1
        ' test passes over the one-parameter overload, which takes a ready row as in Sample.
        Dim method = table.GetType().GetMethods().First(Function(m) m.Name = methodName AndAlso m.GetParameters().Length > 1)
        ' Fills each argument by its parameter type: Date gets 2020-03-04, Integer gets 7 and
        ' every other type gets "a". The asserts can then expect these exact values, and the
        ' helper fits only tables whose Add parameters are Date, Integer or String.
        Dim args = method.GetParameters().Select(Function(p) If(p.ParameterType Is GetType(Date), CObj(#2020-03-04#),
            If(p.ParameterType Is GetType(Integer), CObj(7), CObj("a")))).ToArray()
        ' Overwrites the first argument with the caller's value. For KEPEY this is the KEPcode
        ' key, which FindByKEPcode("01") later finds.
        args(0) = first
        ' Invoke returns Object. The typed Add overload returns the new row, which is cast here to
        ' DataRow and by the caller to the typed row.
        Return DirectCast(method.Invoke(table, args), DataRow)
    End Function

    ''' <summary>
    ''' Builds a dataset with one KEPEY row keyed "01" and one Activities row with record id 42,
    ''' setting only a few columns. The null tests rely on the columns left unset.
    ''' </summary>
    Private Shared Function Sample() As CIF_SEC
        Dim ds As New CIF_SEC
        Dim firm = ds.KEPEY.NewKEPEYRow()
        firm.KEPcode = "01"
        firm.KEPname = "Alpha Securities Ltd"
        firm.KEPlicencedate = #2019-05-06#
        ' NewKEPEYRow only makes a detached row; it enters the table and its key index when added
        ' here.
        ds.KEPEY.AddKEPEYRow(firm)
        Dim act = ds.Activities.NewActivitiesRow()
        act.BRAname = "Branch"
        act.BRArecID = 42
        act.BRAstartdate = #2021-01-02#
        ds.Activities.AddActivitiesRow(act)
        Return ds
    End Function

    <Fact>
    Public Sub C1_RecordsAreAddedFoundAndTyped()
        Dim ds As New CIF_SEC
        ' Both rows go through the all-field overload, so every column receives a known value; the
        ' Activities row's first field is "B".
        Dim firm = DirectCast(AddWithEveryField(ds.KEPEY, "AddKEPEYRow", "01"), CIF_SEC.KEPEYRow)
        Dim act = DirectCast(AddWithEveryField(ds.Activities, "AddActivitiesRow", "B"), CIF_SEC.ActivitiesRow)
        Dim found = ds.KEPEY.FindByKEPcode("01")
        ' Assert.Same shows that FindByKEPcode returns the very instance that was added, not a
        ' copy.
        Assert.Same(firm, found)
        Assert.Equal("a", found.KEPname)
        ' The date, "a" and 7 are the values AddWithEveryField chose by type, so each parameter is
        ' shown to land in its named column.
        Assert.Equal(#2020-03-04#, found.KEPactdate15)
        Assert.Equal("a", found.KEPcontactEmail2)
        Assert.Equal(7, act.BRArecID)
        Assert.Equal(#2020-03-04#, act.BRAsolicitingDate)
        ' Editing the found row is visible through the table indexer at index 0 because both refer
        ' to one object.
        found.KEPname = "Beta"
        Assert.Equal("Beta", ds.KEPEY(0).KEPname)
        ' A key that is not present gives Nothing rather than an exception.
        Assert.Null(ds.KEPEY.FindByKEPcode("02"))
    End Sub

    <Fact>
    Public Sub C1_KEPcodeMustBeUniquePresentAndShort()
        Dim ds = Sample()
        Dim twin = ds.KEPEY.NewKEPEYRow()
        twin.KEPcode = "01"
        ' KEPcode is the primary key, so a second "01" breaks uniqueness and the add raises
        ' ConstraintException.
        Assert.Throws(Of ConstraintException)(Sub() ds.KEPEY.AddKEPEYRow(twin))
        ' A fresh row has no KEPcode, and the key column refuses null.
        Assert.Throws(Of NoNullAllowedException)(Sub() ds.KEPEY.AddKEPEYRow(ds.KEPEY.NewKEPEYRow()))
        Dim tooLong = ds.KEPEY.NewKEPEYRow()
        ' "123" has three characters, one more than the KEPcode MaxLength of 2 that the clone test
        ' checks.
        Assert.Throws(Of ArgumentException)(Sub()
                                                 tooLong.KEPcode = "123"
                                                 ds.KEPEY.AddKEPEYRow(tooLong)
                                             End Sub)
        ' None of the three refused adds left a row behind.
        Assert.Equal(1, ds.KEPEY.Count)
    End Sub

    <Fact>
    Public Sub C1_NullFieldsThrowOnReadAndAreReported()
        Dim ds = Sample()
        Dim firm = ds.KEPEY(0)
        ' Sample never set KEPemail, so it is null, and its typed getter throws
        ' StrongTypingException instead of returning Nothing.
        Assert.True(firm.IsKEPemailNull())
        Assert.Throws(Of StrongTypingException)(Function() firm.KEPemail)
        Assert.False(firm.IsKEPnameNull())
        ' SetKEPnameNull turns a column that held a value into null, after which reading it throws
        ' the same way.
        firm.SetKEPnameNull()
        Assert.True(firm.IsKEPnameNull())
        Assert.Throws(Of StrongTypingException)(Function() firm.KEPname)
        Assert.Throws(Of StrongTypingException)(Function() ds.Activities(0).BRAstopdate)
        ' BRArecID is not null on a new row: it starts at -1, so the default is applied by
        ' NewActivitiesRow before any add.
        Assert.Equal(-1, ds.Activities.NewActivitiesRow().BRArecID)
    End Sub

    <Fact>
    Public Sub C2_WriteXmlAndReadXmlKeepTypedValues()
        ' GetTempFileName creates an empty file, which WriteXml overwrites; Finally deletes it
        ' even when an assert fails.
        Dim file = Path.GetTempFileName()
        Try
            ' The inline schema must be present in the written text. Reading into a fresh CIF_SEC
            ' must give back typed dates and integers and a working keyed lookup.
            Sample().WriteXml(file, XmlWriteMode.WriteSchema)
            Assert.Contains("xs:schema", IO.File.ReadAllText(file))
            Dim back As New CIF_SEC
            back.ReadXml(file)
            Assert.Equal("Alpha Securities Ltd", back.KEPEY.FindByKEPcode("01").KEPname)
            Assert.Equal(#2019-05-06#, back.KEPEY(0).KEPlicencedate)
            Assert.Equal(42, back.Activities(0).BRArecID)
            Assert.Equal(#2021-01-02#, back.Activities(0).BRAstartdate)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub C2_XmlSerializerRoundTrip()
        ' The serialized string is read back into a new CIF_SEC, which must keep both the keyed
        ' KEPEY row and the Activities record id.
        Dim serializer As New XmlSerializer(GetType(CIF_SEC))
        Dim text As New StringWriter
        serializer.Serialize(text, Sample())
        Dim back = DirectCast(serializer.Deserialize(New StringReader(text.ToString())), CIF_SEC)
        Assert.Equal("Alpha Securities Ltd", back.KEPEY.FindByKEPcode("01").KEPname)
        Assert.Equal(42, back.Activities(0).BRArecID)
    End Sub

    <Theory>
    <InlineData(SchemaSerializationMode.IncludeSchema)>
    <InlineData(SchemaSerializationMode.ExcludeSchema)>
    Public Sub C3_BinarySerializationRoundTrip(mode As SchemaSerializationMode)
        ' The test runs once with the schema inside the binary payload and once without it, and
        ' the keyed lookup must work in both modes.
        Dim ds = Sample()
        ds.SchemaSerializationMode = mode
        Dim stream As New MemoryStream
        Dim formatter As New BinaryFormatter
        formatter.Serialize(stream, ds)
        ' Rewinds the stream, since Deserialize otherwise starts at its end.
        stream.Position = 0
        Dim back = DirectCast(formatter.Deserialize(stream), CIF_SEC)
        Assert.Equal("Alpha Securities Ltd", back.KEPEY.FindByKEPcode("01").KEPname)
        Assert.Equal(42, back.Activities(0).BRArecID)
    End Sub

    <Fact>
    Public Sub C3_CloneKeepsTypedTables()
        ' Clone copies structure but no rows, hence a count of 0. The copy must still be a CIF_SEC
        ' whose typed table accepts rows, finds them by key and keeps MaxLength 2 on KEPcode.
        Dim copy = DirectCast(Sample().Clone(), CIF_SEC)
        Assert.Equal(0, copy.KEPEY.Count)
        Dim firm = copy.KEPEY.NewKEPEYRow()
        firm.KEPcode = "09"
        copy.KEPEY.AddKEPEYRow(firm)
        Assert.Same(firm, copy.KEPEY.FindByKEPcode("09"))
        Assert.Equal(2, copy.KEPEY.KEPcodeColumn.MaxLength)
    End Sub

    <Fact>
    Public Sub C4_EventsCarryTypedRowAndAction()
        Dim ds = Sample()
        Dim seen As New List(Of String)
        ' Each handler records the typed row's key or record id with the action, so the final list
        ' checks order, typing and action together.
        AddHandler ds.KEPEY.KEPEYRowChanging, Sub(s, e) seen.Add("KChanging " & e.Row.KEPcode & " " & e.Action.ToString())
        AddHandler ds.KEPEY.KEPEYRowChanged, Sub(s, e) seen.Add("KChanged " & e.Row.KEPcode & " " & e.Action.ToString())
        AddHandler ds.KEPEY.KEPEYRowDeleting, Sub(s, e) seen.Add("KDeleting " & e.Row.KEPcode & " " & e.Action.ToString())
        ' The Deleted handlers log only the action, because a deleted row's current values can no
        ' longer be read.
        AddHandler ds.KEPEY.KEPEYRowDeleted, Sub(s, e) seen.Add("KDeleted " & e.Action.ToString())
        AddHandler ds.Activities.ActivitiesRowChanging, Sub(s, e) seen.Add("AChanging " & e.Row.BRArecID & " " & e.Action.ToString())
        AddHandler ds.Activities.ActivitiesRowChanged, Sub(s, e) seen.Add("AChanged " & e.Row.BRArecID & " " & e.Action.ToString())
        AddHandler ds.Activities.ActivitiesRowDeleting, Sub(s, e) seen.Add("ADeleting " & e.Row.BRArecID & " " & e.Action.ToString())
        AddHandler ds.Activities.ActivitiesRowDeleted, Sub(s, e) seen.Add("ADeleted " & e.Action.ToString())
        ' Each edit fires Changing then Changed with action Change, and each Delete fires Deleting
        ' then Deleted. The Activities entries show 5, the value after the edit, even in Changing.
        ds.KEPEY(0).KEPname = "Gamma"
        ds.KEPEY(0).Delete()
        ds.Activities(0).BRArecID = 5
        ds.Activities(0).Delete()
        Assert.Equal({"KChanging 01 Change", "KChanged 01 Change", "KDeleting 01 Delete", "KDeleted Delete",
                      "AChanging 5 Change", "AChanged 5 Change", "ADeleting 5 Delete", "ADeleted Delete"}, seen)
    End Sub
End Class
