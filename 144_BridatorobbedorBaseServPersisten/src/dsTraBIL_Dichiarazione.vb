Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable(), _
    System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Private dtBIL_001 As _BIL_001DataTable
    Private dtBIL_005 As _BIL_005DataTable
    Private dtBIL_006 As _BIL_006DataTable
    Private dtBIL_008 As _BIL_008DataTable
    Private dtBIL_088 As _BIL_088DataTable
    Private dtBIL_301 As _BIL_301DataTable
    Private drlBIL_001BIL_005 As System.Data.DataRelation
    Private drlBIL_001BIL_006 As System.Data.DataRelation
    Private drlBIL_001BIL_008 As System.Data.DataRelation
    Private drlBIL_001BIL_088 As System.Data.DataRelation
    Private drlBIL_001BIL_301 As System.Data.DataRelation

    Public Sub New()
        MyBase.New()

        InitClass()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()

        Dim schema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If schema IsNot Nothing Then
            Dim ds As New System.Data.DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(schema)))
            ' Typed tables are added before the merge so that the merged rows land in typed
            ' tables rather than in plain DataTables.
            If ds.Tables("BIL_001") IsNot Nothing Then MyBase.Tables.Add(New _BIL_001DataTable(ds.Tables("BIL_001")))
            If ds.Tables("BIL_005") IsNot Nothing Then MyBase.Tables.Add(New _BIL_005DataTable(ds.Tables("BIL_005")))
            If ds.Tables("BIL_006") IsNot Nothing Then MyBase.Tables.Add(New _BIL_006DataTable(ds.Tables("BIL_006")))
            If ds.Tables("BIL_008") IsNot Nothing Then MyBase.Tables.Add(New _BIL_008DataTable(ds.Tables("BIL_008")))
            If ds.Tables("BIL_088") IsNot Nothing Then MyBase.Tables.Add(New _BIL_088DataTable(ds.Tables("BIL_088")))
            If ds.Tables("BIL_301") IsNot Nothing Then MyBase.Tables.Add(New _BIL_301DataTable(ds.Tables("BIL_301")))
            MyBase.DataSetName = ds.DataSetName
            MyBase.EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges False the incoming values win, and MissingSchemaAction.Add
            ' lets tables or relations not created above be added from the schema.
            MyBase.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Relations here come from the deserialized schema, not from InitClass, so only
            ' the fields are bound.
            InitVars()
        Else
            ' With no schema in the stream, the set is built from scratch as by the
            ' parameterless constructor.
            InitClass()
        End If
        GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Any table or relation missing from the set leaves bridator field Nothing, and the typed
    ''' properties then return Nothing.
    ''' </summary>
    Friend Sub InitVars()
        dtBIL_001 = CType(MyBase.Tables("BIL_001"), _BIL_001DataTable)
        ' Binds the table's column fields; skipped when the table is absent.
        If dtBIL_001 IsNot Nothing Then dtBIL_001.InitVars()
        dtBIL_005 = CType(MyBase.Tables("BIL_005"), _BIL_005DataTable)
        If dtBIL_005 IsNot Nothing Then dtBIL_005.InitVars()
        dtBIL_006 = CType(MyBase.Tables("BIL_006"), _BIL_006DataTable)
        If dtBIL_006 IsNot Nothing Then dtBIL_006.InitVars()
        dtBIL_008 = CType(MyBase.Tables("BIL_008"), _BIL_008DataTable)
        If dtBIL_008 IsNot Nothing Then dtBIL_008.InitVars()
        dtBIL_088 = CType(MyBase.Tables("BIL_088"), _BIL_088DataTable)
        If dtBIL_088 IsNot Nothing Then dtBIL_088.InitVars()
        dtBIL_301 = CType(MyBase.Tables("BIL_301"), _BIL_301DataTable)
        If dtBIL_301 IsNot Nothing Then dtBIL_301.InitVars()

        drlBIL_001BIL_005 = MyBase.Relations("BIL_001BIL_005")
        drlBIL_001BIL_006 = MyBase.Relations("BIL_001BIL_006")
        drlBIL_001BIL_008 = MyBase.Relations("BIL_001BIL_008")
        drlBIL_001BIL_088 = MyBase.Relations("BIL_001BIL_088")
        drlBIL_001BIL_301 = MyBase.Relations("BIL_001BIL_301")
    End Sub

    Private Sub InitClass()
        MyBase.DataSetName = "dsTraBIL_Dichiarazione"
        ' Constraints must be enforced for the foreign keys below to reject orphan detail rows
        ' and to cascade.
        MyBase.EnforceConstraints = True

        dtBIL_001 = New _BIL_001DataTable()
        MyBase.Tables.Add(dtBIL_001)
        dtBIL_005 = New _BIL_005DataTable()
        MyBase.Tables.Add(dtBIL_005)
        dtBIL_006 = New _BIL_006DataTable()
        MyBase.Tables.Add(dtBIL_006)
        dtBIL_008 = New _BIL_008DataTable()
        MyBase.Tables.Add(dtBIL_008)
        dtBIL_088 = New _BIL_088DataTable()
        MyBase.Tables.Add(dtBIL_088)
        dtBIL_301 = New _BIL_301DataTable()
        MyBase.Tables.Add(dtBIL_301)

        Dim fk As System.Data.ForeignKeyConstraint
        ' Keep the constraint and relation names equal to the ones InitVars looks up; a
        ' renamed relation leaves bridator field Nothing after deserialization.
        fk = New System.Data.ForeignKeyConstraint("BIL_001BIL_005", New System.Data.DataColumn() {dtBIL_001.KeyDicColumn}, New System.Data.DataColumn() {dtBIL_005.ChiavePadreColumn})
        dtBIL_005.Constraints.Add(fk)
        ' AcceptChanges and RejectChanges on a header row do not cascade to bridator child rows;
        ' only deletes and key updates cascade.
        fk.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fk.DeleteRule = System.Data.Rule.Cascade
        fk.UpdateRule = System.Data.Rule.Cascade
        drlBIL_001BIL_005 = New System.Data.DataRelation("BIL_001BIL_005", New System.Data.DataColumn() {dtBIL_001.KeyDicColumn}, New System.Data.DataColumn() {dtBIL_005.ChiavePadreColumn})
        MyBase.Relations.Add(drlBIL_001BIL_005)

        fk = New System.Data.ForeignKeyConstraint("BIL_001BIL_006", New System.Data.DataColumn() {dtBIL_001.KeyDicColumn}, New System.Data.DataColumn() {dtBIL_006.ChiavePadreColumn})
        dtBIL_006.Constraints.Add(fk)
        fk.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fk.DeleteRule = System.Data.Rule.Cascade
        fk.UpdateRule = System.Data.Rule.Cascade
        drlBIL_001BIL_006 = New System.Data.DataRelation("BIL_001BIL_006", New System.Data.DataColumn() {dtBIL_001.KeyDicColumn}, New System.Data.DataColumn() {dtBIL_006.ChiavePadreColumn})
        MyBase.Relations.Add(drlBIL_001BIL_006)

        fk = New System.Data.ForeignKeyConstraint("BIL_001BIL_008", New System.Data.DataColumn() {dtBIL_001.KeyDicColumn}, New System.Data.DataColumn() {dtBIL_008.ChiavePadreColumn})
        dtBIL_008.Constraints.Add(fk)
        fk.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fk.DeleteRule = System.Data.Rule.Cascade
        fk.UpdateRule = System.Data.Rule.Cascade
        drlBIL_001BIL_008 = New System.Data.DataRelation("BIL_001BIL_008", New System.Data.DataColumn() {dtBIL_001.KeyDicColumn}, New System.Data.DataColumn() {dtBIL_008.ChiavePadreColumn})
        MyBase.Relations.Add(drlBIL_001BIL_008)

        fk = New System.Data.ForeignKeyConstraint("BIL_001BIL_088", New System.Data.DataColumn() {dtBIL_001.KeyDicColumn}, New System.Data.DataColumn() {dtBIL_088.ChiavePadreColumn})
        dtBIL_088.Constraints.Add(fk)
        fk.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fk.DeleteRule = System.Data.Rule.Cascade
        fk.UpdateRule = System.Data.Rule.Cascade
        drlBIL_001BIL_088 = New System.Data.DataRelation("BIL_001BIL_088", New System.Data.DataColumn() {dtBIL_001.KeyDicColumn}, New System.Data.DataColumn() {dtBIL_088.ChiavePadreColumn})
        MyBase.Relations.Add(drlBIL_001BIL_088)

        ' BIL_301 links on bridator own KeyDic column rather than a ChiavePadre column, so bridator rows
        ' carry the header key itself.
        fk = New System.Data.ForeignKeyConstraint("BIL_001BIL_301", New System.Data.DataColumn() {dtBIL_001.KeyDicColumn}, New System.Data.DataColumn() {dtBIL_301.KeyDicColumn})
        dtBIL_301.Constraints.Add(fk)
        fk.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fk.DeleteRule = System.Data.Rule.Cascade
        fk.UpdateRule = System.Data.Rule.Cascade
        drlBIL_001BIL_301 = New System.Data.DataRelation("BIL_001BIL_301", New System.Data.DataColumn() {dtBIL_001.KeyDicColumn}, New System.Data.DataColumn() {dtBIL_301.KeyDicColumn})
        MyBase.Relations.Add(drlBIL_001BIL_301)

    End Sub

    ''' <summary>
    ''' Tables and relations are rebuilt by InitClass, so they are not written out as separate
    ''' properties.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Matches the exact runtime type only, so a derived table type does not match. Returns
    ''' Nothing when no table matches.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim dr As System.Data.DataTable

        For Each dr In MyBase.Tables
            If Object.Equals(dr.GetType(), objtype) Then
                Return CType(dr, DataTableBase)
            End If
        Next

        Return Nothing
    End Function

    Public ReadOnly Property _BIL_001() As _BIL_001DataTable
        Get
            Return dtBIL_001
        End Get
    End Property

    Public ReadOnly Property _BIL_005() As _BIL_005DataTable
        Get
            Return dtBIL_005
        End Get
    End Property

    Public ReadOnly Property _BIL_006() As _BIL_006DataTable
        Get
            Return dtBIL_006
        End Get
    End Property

    Public ReadOnly Property _BIL_008() As _BIL_008DataTable
        Get
            Return dtBIL_008
        End Get
    End Property

    Public ReadOnly Property _BIL_088() As _BIL_088DataTable
        Get
            Return dtBIL_088
        End Get
    End Property

    Public ReadOnly Property _BIL_301() As _BIL_301DataTable
        Get
            Return dtBIL_301
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        Dim c As dsTraBIL_Dichiarazione
        c = CType(MyBase.Clone(), dsTraBIL_Dichiarazione)

        ' Re-points the fields at the clone's own tables and relations so that bridator typed
        ' properties do not return this instance's objects.
        c.InitVars()

        Return c
    End Function

End Class
