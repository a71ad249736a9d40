''' <summary>
''' The Jet stand-in and binding by name, through CDBTools calls shaped as the program makes them.
''' </summary>
Public Class DBToolsTests
    ''' <summary>
    ''' StartMainForm returns the one MainForm of the run and deletes the data file only on its
    ''' first call. Every test here therefore shares this connection and sees rows that other tests
    ''' left behind.
    ''' </summary>
    Private ReadOnly oDBTools As RalbeRio.CDBTools = StartMainForm().oDBTools

    <Fact>
    Public Sub JoinedStarColumnsSharedByTwoTablesAreNamedByTable()
        ' The CLIENT.* and LOCATION.* columns meet in CLIENT_ID. The asserts show that such a
        ' shared column is reached by its table-qualified name, while a column found in only one
        ' table keeps its bare name.
        Dim oRow As DataRow = oDBTools.LoadToDataset("CLIENT INNER JOIN LOCATION ON CLIENT.CLIENT_ID = LOCATION.CLIENT_ID", "CLIENT.*, LOCATION.*",
            "((([CLIENT]![CLIENT_ID])=[LOCATION]![CLIENT_ID]) AND ([LOCATION]![MASTER]='YES') AND ([CLIENT]![CLIENT_ID])=3)").Tables(0).Rows(0)
        Assert.Equal("3", oRow("CLIENT.CLIENT_ID").ToString)
        Assert.Equal("3", oRow("LOCATION.CLIENT_ID").ToString)
        Assert.Equal("Coastal Hardware Co.", oRow("BUSINESS_NAME"))
        Assert.Equal("Oakland", oRow("CITY"))
    End Sub

    <Fact>
    Public Sub LocalCodeOfTheQuarterIsPickedByIifMidInstrLen()
        ' A LOCAL_CODE of three characters or fewer is taken as it is; a longer one yields the
        ' three characters before its first '-2'. With "012-1,013-2", instr gives 10, so mid
        ' starts at 7 and yields "013".
        Dim sLocalCode As String = "iif(len(LOCATION.LOCAL_CODE)<=3,LOCATION.LOCAL_CODE,mid(LOCATION.LOCAL_CODE,instr(1,LOCATION.LOCAL_CODE,'-2')-3,3))"
        Dim dt As DataTable = oDBTools.LoadToDataset("LOCATION", sLocalCode & " as LOCAL_CODE, LOCATION_ID", "LOCATION_ID in (4,5) order by LOCATION_ID").Tables(0)
        Assert.Equal("011", dt.Rows(0)("LOCAL_CODE"))
        Assert.Equal("013", dt.Rows(1)("LOCAL_CODE"))
    End Sub

    <Fact>
    Public Sub TopOneOrderByDescGivesTheLastPeriod()
        ' Rows come back in descending NUM_MONTH order, so top 1 keeps only the greatest NUM_MONTH
        ' below the bound.
        Dim oRow As DataRow = oDBTools.LoadToDataRow("PERIOD", "top 1 PERIOD_ID", "NUM_MONTH<'2015-04' order by NUM_MONTH desc")
        Assert.Equal("Jan-Mar", oRow("PERIOD_ID"))
        ' NUM_MONTH is compared as text, and a shorter prefix sorts before every longer value that
        ' begins with it, so here no row matches and LoadToDataRow gives Nothing.
        Assert.Null(oDBTools.LoadToDataRow("PERIOD", "top 1 PERIOD_ID", "NUM_MONTH<'2015'"))
    End Sub

    <Fact>
    Public Sub DeleteStarFromDeletesTheRows()
        oDBTools.InsertSQL("insert into SCHB (TAX_RETURN_ID,CODE,AMOUNT) values(900,'01',10)")
        ' The row inserted just before is removed with the "delete * from" form, and a count of
        ' zero shows that the statement reached the table.
        oDBTools.UpdateSQL("delete * from SCHB where TAX_RETURN_ID = 900")
        Assert.Equal(0, oDBTools.LoadToDataset("SCHB", "*", "TAX_RETURN_ID=900").Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub DateLiteralsAreComparedAsDates()
        Dim effectDate As Date = CDate("07/07/2015")
        ' Concatenating a Date into the #...# literal uses the current culture's short date
        ' format, so the query relies on that text being read back as the same day.
        Dim oData As DataRow = oDBTools.LoadToDataRow("EFFECT", "Rate", "Name='EXCISE' and cDate(BeginDate) <=#" & effectDate & "# and cDate(EndDate)>=#" & effectDate & "#")
        Assert.Equal(0.13, CDbl(oData("Rate")))
        effectDate = CDate("02/02/2015")
        oData = oDBTools.LoadToDataRow("EFFECT", "Rate", "Name='EXCISE' and cDate(BeginDate) <=#" & effectDate & "# and cDate(EndDate)>=#" & effectDate & "#")
        Assert.Equal(0.1, CDbl(oData("Rate")))
    End Sub

    <Fact>
    Public Sub BooleanTrueIsStoredAndRead()
        ' Without a where clause the flag is set on every PREPARER row, so the next lookup finds a
        ' row only while the flag is true.
        oDBTools.InsertSQL("Update PREPARER set ENTER_ON_CALCULATOR=true")
        Assert.NotNull(oDBTools.LoadToDataRow("PREPARER", "*", "ENTER_ON_CALCULATOR=true"))
        oDBTools.InsertSQL("Update PREPARER set ENTER_ON_CALCULATOR=false")
        Assert.Null(oDBTools.LoadToDataRow("PREPARER", "*", "ENTER_ON_CALCULATOR=true"))
    End Sub

    <Fact>
    Public Sub ValuesRoundTripThroughControlsNamedForTheirColumns()
        Dim oPanel As New Panel, oInner As New Panel
        ' Controls are named txt_ then the table then the column. txtDear sits inside a nested
        ' panel, so binding by name must search child containers.
        Dim txtDear As New TextBox With {.Name = "txt_COVERLETTER_DEAR"}
        Dim txtNgay As New TextBox With {.Name = "txt_COVERLETTER_NGAY"}
        oInner.Controls.Add(txtDear)
        oPanel.Controls.AddRange(New Control() {oInner, txtNgay})
        ' TAX_RETURN_ID has no control here; its value is set on the binding that Tables gives for
        ' the panel and table.
        oDBTools.Tables(oPanel, "COVERLETTER")("TAX_RETURN_ID").FieldValue = "901"
        txtDear.Text = "Dear Mr. Chen,"
        txtNgay.Text = "4/15/2015"
        oDBTools.InsertData(oPanel, "COVERLETTER")

        txtDear.Text = ""
        oDBTools.SelectData(oPanel, "COVERLETTER", "TAX_RETURN_ID=901")
        Assert.Equal("Dear Mr. Chen,", txtDear.Text)
        Assert.Equal("901", oDBTools.Tables(oPanel, "COVERLETTER")("TAX_RETURN_ID").FieldValue)
        ' Loading marks the shown values as unchanged. Editing a bound box afterward makes
        ' HasChange true, and UpdateData marks the values unchanged again.
        Assert.False(oDBTools.HasChange(oPanel, "COVERLETTER"))

        txtDear.Text = "Dear Henry,"
        Assert.True(oDBTools.HasChange(oPanel, "COVERLETTER"))
        oDBTools.UpdateData(oPanel, "COVERLETTER", "TAX_RETURN_ID=901")
        Assert.Equal("Dear Henry,", oDBTools.LoadToDataRow("COVERLETTER", "DEAR", "TAX_RETURN_ID=901")(0))
        Assert.False(oDBTools.HasChange(oPanel, "COVERLETTER"))

        ' A filter that matches no row clears the bound boxes to empty text.
        oDBTools.SelectData(oPanel, "COVERLETTER", "TAX_RETURN_ID=-1")
        Assert.Equal("", txtDear.Text)
    End Sub

End Class
