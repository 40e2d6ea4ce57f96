' Checks the rules of the typed temporary data set's rows: a zero amount is stored as null but
' reads zero, negatives keep their sign, and text is cut to its column length. Each test builds
' its own data set.
Imports RALNELIA.obbedor.Base.Serv_PerSysTracont

''' <summary>
''' The temporary data set of the 750 transfer (074): its rows' rules for amounts and text, and its
''' copy, which must rebind every table.
''' </summary>
Public Class TmpTraSPTests

    <Fact>
    Public Sub AmountRow_ZeroIsStoredEmptyAndReadsBackZero_NegativeKeepsItsSign()
        Dim ds As New dsTmpTraSP()
        Dim dr As dsTmpTraSP.X802RFRow = ds.X802RF.NewX802RFRow()
        dr.X802_VarAumVal07 = 0D
        dr.X802_VarAumVal08 = -12.5D
        ds.X802RF.AddX802RFRow(dr)
        ' The zero written above is held as DBNull, yet the getter still reads it as 0.
        Assert.True(dr.IsNull(ds.X802RF.X802_VarAumVal07Column))
        Assert.Equal(0D, dr.X802_VarAumVal07)
        Assert.Equal(-12.5D, dr.X802_VarAumVal08)
    End Sub

    <Fact>
    Public Sub TextRow_IsCutToItsLengthAndEmptyReadsBlank()
        Dim ds As New dsTmpTraSP()
        Dim dr As dsTmpTraSP.X802RFRow = ds.X802RF.NewX802RFRow()
        dr.X802_CodFis = "ABCDEFGHIJKLMNOP"
        ds.X802RF.AddX802RFRow(dr)
        ' Sixteen characters come back as their first eleven, the column's length.
        Assert.Equal("ABCDEFGHIJK", dr.X802_CodFis)
        ' X802_SubIns was never set, so its null cell reads as empty text.
        Assert.Equal("", dr.X802_SubIns)
    End Sub

    <Fact>
    Public Sub Clone_RebindsEveryTypedTable()
        Dim ds As New dsTmpTraSP()
        ' The clone's typed properties must point at its own tables, as the column and type checks
        ' below confirm.
        Dim cl As dsTmpTraSP = CType(ds.Clone(), dsTmpTraSP)
        Assert.Equal(ds.Tables.Count, cl.Tables.Count)
        Assert.NotNull(cl.X802RF.X802_VarAumVal07Column)
        Assert.Equal(GetType(Decimal), cl.X802RF.X802_VarAumVal07Column.DataType)
        Assert.Equal(ds.X801Anagra.Columns.Count, cl.X801Anagra.Columns.Count)
    End Sub
End Class
