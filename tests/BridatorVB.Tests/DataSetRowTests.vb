Imports System.IO
Imports Bridator.obbedor.Base.Serv_Persistenza

''' <summary>
''' The typed data sets of the return: a row written through its properties (the base helpers
''' GetField*/SetField) and read back, through XML as the data set carries its tables.
''' </summary>
Public Class DataSetRowTests

    Private Shared Function NewRow011(ds As ds750_011) As ds750_011._750_011Row
        Dim dr As ds750_011._750_011Row = ds._750_011.New_750_011Row()
        dr.ChiavePadre = "0001"
        dr.ChiaveCustom = "011"
        dr.Sys_NumArc = "001"
        dr.Sys_NumDic = 1
        Return dr
    End Function

    <Fact>
    Public Sub RowWrittenToXmlReadsBackTheSameValues()
        Dim ds As New ds750_011()
        Dim dr = NewRow011(ds)
        dr.CodFis = "RSSMRA80A01H501U"
        dr.CapSocAcc = 150000
        dr.RitRiatt = -320
        dr.Part = 12.5D
        dr.OccPrev = 1
        ds._750_011.Add_750_011Row(dr)

        Dim sw As New StringWriter()
        ds.WriteXml(sw, XmlWriteMode.WriteSchema)
        Dim ds2 As New ds750_011()
        ds2.ReadXml(New StringReader(sw.ToString()))

        Dim dr2 As ds750_011._750_011Row = ds2._750_011(0)
        Assert.Equal("RSSMRA80A01H501U", dr2.CodFis)
        Assert.Equal(150000L, dr2.CapSocAcc)
        Assert.Equal(-320L, dr2.RitRiatt)
        Assert.Equal(12.5D, dr2.Part)
        Assert.Equal(CShort(1), dr2.OccPrev)
    End Sub

    <Fact>
    Public Sub EmptyCellsReadAsZeroAndEmptyText()
        Dim dr = NewRow011(New ds750_011())
        Assert.True(dr.IsNull("CapSocAcc"))
        Assert.Equal(0L, dr.CapSocAcc)
        Assert.Equal(0L, dr.CapSocAcc(True))
        Assert.Equal(0D, dr.Part)
        Assert.Equal(CShort(0), dr.OccPrev)
        Assert.Equal("", dr.CodFis)
    End Sub

    <Fact>
    Public Sub BolNegativeReversesTheSignOnlyWhenTrue()
        Dim dr = NewRow011(New ds750_011())
        dr.CapSocAcc = 1200
        dr.RitRiatt = -75
        dr.Part = 3.25D
        Assert.Equal(1200L, dr.CapSocAcc(False))
        Assert.Equal(-1200L, dr.CapSocAcc(True))
        Assert.Equal(75L, dr.RitRiatt(True))
        Assert.Equal(-3.25D, dr.Part(True))
        ' The flag only changes the reading, never the stored amount.
        Assert.Equal(1200L, CLng(dr("CapSocAcc")))
    End Sub

    <Fact>
    Public Sub NothingIsStoredAsDBNullAndEmptyTextAsGiven()
        Dim dr = NewRow011(New ds750_011())
        dr.CodFis = Nothing
        Assert.True(dr.IsNull("CodFis"))
        Assert.Equal("", dr.CodFis)
        dr.CodFis = ""
        Assert.False(dr.IsNull("CodFis"))
        Assert.Equal("", dr.CodFis)
        ' Zero is an amount like any other: stored, not cleared.
        dr.CapSocAcc = 0
        Assert.False(dr.IsNull("CapSocAcc"))
    End Sub

    <Fact>
    Public Sub AccessorFormsOfTheOtherSetsStoreAndRead()
        ' Column-first SetField and the column overload of GetFieldlong.
        Dim ds450 As New ds750_450()
        Dim dr450 = ds450._750_450.New_750_450Row()
        dr450.I_CreIrap = 900
        Assert.Equal(900L, dr450.I_CreIrap)
        Assert.Equal(-900L, dr450.I_CreIrap(True))

        ' Cells reached through the row's Row.
        Dim ds147 As New ds750_147()
        Dim dr147 = ds147._750_147.New_750_147Row()
        dr147.FLAG = "S"
        Assert.Equal("S", dr147.FLAG)

        ' The read-only overload taking bolNegative (the getter that also writes the cell back).
        Dim dsImp As New dsTraIMP_Dichiarazione()
        Dim dr072 = dsImp._IMP_072.New_IMP_072Row()
        dr072.UtiTraspUnico = 4000
        Assert.Equal(4000L, dr072.UtiTraspUnico)
        Assert.Equal(-4000L, dr072.UtiTraspUnico(True))

        ' GetFieldInt64, the Long read under its Int64 name.
        Dim dsBil As New dsTraBIL_Dichiarazione()
        Dim dr008 = dsBil._BIL_008.New_BIL_008Row()
        dr008.EccRivAntIRES_C = 55
        Assert.Equal(-55L, dr008.EccRivAntIRES_C(True))
    End Sub

    <Fact>
    Public Sub DuplicateKeyIsRefusedByTheTable()
        Dim ds As New ds750_011()
        Dim dr1 = NewRow011(ds)
        ds._750_011.Add_750_011Row(dr1)
        Dim dr2 = NewRow011(ds)
        dr2.Sys_Identity = dr1.Sys_Identity
        Assert.Throws(Of ConstraintException)(Sub() ds._750_011.Add_750_011Row(dr2))
    End Sub
End Class
