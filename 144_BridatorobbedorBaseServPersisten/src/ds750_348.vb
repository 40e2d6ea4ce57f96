' Defines a serializable typed DataSet that holds one table, 750_348. A nested table class builds
' the columns with their types, length limits, an auto-increment identity and a five-column
' primary key, and a nested row class exposes each column as a typed property. A new data set
' builds the table in code through InitClass. The serialization constructor instead rebuilds it
' from a stored XML schema, merges that schema in and binds the column fields by name through
' InitVars. Row properties reach their columns through the table's column fields, so those fields
' must be bound before any row is read, and Clone on both the data set and the table rebinds them
' in the copy.
Imports System.Xml
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Runtime.Serialization

<System.Serializable(), System.Diagnostics.DebuggerStepThrough()>
Public Class ds750_348
    Inherits DataSetBase

    ''' <summary>
    ''' Typed handle to the one table, set by InitClass or by InitVars. It stays Nothing when a
    ''' rebuilt schema has no table named 750_348, and the _750_348 property then returns Nothing.
    ''' </summary>
    Private dt750_348 As _750_348DataTable

    Public Sub New()
        ' The base constructor runs first, so Tables is empty when InitClass adds the typed table.
        MyBase.New()
        Me.InitClass()

    End Sub
    ''' <summary>
    ''' Called by the serialization runtime. The schema, when stored, decides the table's columns,
    ''' and the row data is then loaded into whatever tables that leaves in place.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New()
        ' A missing schema entry gives Nothing here and sends construction to the Else branch.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not strSchema Is Nothing Then
            Dim ds As DataSet = New DataSet()
            ' The schema is read into a separate data set first, so bridator table can be wrapped by
            ' the typed table class before anything is merged.
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            ' A schema without this table still completes: nothing is added here, InitVars leaves
            ' the table field Nothing, and the merge brings in whatever tables the schema does
            ' describe.
            If Not ds.Tables("750_348") Is Nothing Then
                ' The typed wrapper must be in Tables before the merge, so the merge fills this
                ' instance with the schema's columns instead of adding a plain DataTable under the
                ' same name.
                Me.Tables.Add(New _750_348DataTable(ds.Tables("750_348")))
            End If
            ' The name and constraint setting come from the stored schema, not from the values
            ' InitClass would set.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges False and MissingSchemaAction.Add, every column the schema
            ' defines is added to the typed table, which had none until now.
            Me.Merge(ds, False, MissingSchemaAction.Add)
            ' Only after the merge do the columns exist, so binding the column fields earlier
            ' would leave them all Nothing.
            Me.InitVars()

        Else
            ' With no stored schema, the table and its columns are built in code exactly as for a
            ' new data set.
            Me.InitClass()
        End If
        ' Loads the serialized rows into the tables set up above, so it has to run after either
        ' branch has built them.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Looks the table up by name after a schema rebuild or a Clone, and binds its column fields in
    ''' turn.
    ''' </summary>
    Friend Overloads Sub InitVars()
        ' A table named 750_348 that is not the typed class makes this cast throw. A missing table
        ' gives Nothing.
        Me.dt750_348 = CType(Me.Tables("750_348"), _750_348DataTable)
        ' The column binding is skipped when the table is missing, so no column field is touched
        ' in that case.
        If Not Me.dt750_348 Is Nothing Then
            Me.dt750_348.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Builds the data set from scratch for a new instance or when no schema was serialized.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_348"

        ' Keeps the unique primary key on the table checked while rows are added or changed.
        Me.EnforceConstraints = True

        ' The field and the Tables entry are the same object, so the typed accessor and name
        ' lookups see one table.
        Me.dt750_348 = New _750_348DataTable
        Me.Tables.Add(Me.dt750_348)

    End Sub


    ''' <summary>
    ''' Returning False keeps the Tables collection out of property serialization, since the
    ''' constructors rebuild it.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Relations are likewise left out of property serialization.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Scans the tables in collection order and returns the first one whose runtime type equals
    ''' objtype, or Nothing when none does.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        For Each dt As DataTable In Me.Tables
            ' The comparison is on the exact type, so a base class or a subclass of a table's type
            ' never matches.
            If Object.Equals(dt.GetType(), objtype) Then
                Return CType(dt, DataTableBase)
            End If
        Next
        ' Also reached when Tables is empty.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the bound typed table. Its value is current only after InitClass or InitVars has
    ''' run.
    ''' </summary>
    Public ReadOnly Property _750_348() As _750_348DataTable
        Get
            Return Me.dt750_348
        End Get
    End Property


    ''' <summary>
    ''' Typed table for section 750_348. Bridator rows are _750_348Row instances, and bridator primary key is
    ''' the four Chiave columns plus Sys_NumArc.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_348DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' Each column field is set by InitClass for a new table, or by InitVars after a merge or
        ''' Clone. The row accessors read columns only through these fields.
        ''' </summary>
        Private dcFLAG As DataColumn


        Private dcDatVar As DataColumn


        Private dcOraVar As DataColumn


        Private dcFlagEdit As DataColumn


        Private dcChiavePadreDic As DataColumn


        Private dcChiavePadreCustom As DataColumn


        Private dcChiaveCustom As DataColumn


        Private dcChiaveMov As DataColumn


        Private dcQuadro As DataColumn


        Private dcAnno As DataColumn


        Private dcEstensione As DataColumn


        Private dcComma_Est As DataColumn


        Private dcDataIni As DataColumn


        Private dcDataFin As DataColumn


        Private dcCodReg As DataColumn


        Private dcCodCom As DataColumn


        Private dcTipologiaCosti As DataColumn


        Private dcCostiAgev As DataColumn


        Private dcIntAiuto As DataColumn


        Private dcImpAiutoSpet As DataColumn


        Private dcCodAtt As DataColumn


        Private dcSettore As DataColumn


        Private dcTipoSIEG As DataColumn


        Private dcTipoNorma As DataColumn


        Private dcCodRegBase As DataColumn


        Private dcNumero As DataColumn


        Private dcArticolo As DataColumn


        Private dcComma_Num As DataColumn


        Private dcComma_Let As DataColumn


        Private dcCodCar As DataColumn


        Private dcTipoAiuto As DataColumn


        Private dcSys_NumArc As DataColumn


        Private dcSys_Identity As DataColumn


        Private dcSys_NumDic As DataColumn


        ''' <summary>
        ''' Used by InitClass of the data set. It builds every column and the primary key before the
        ''' base-class settings are assigned.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_348")
            Me.InitClass()
            ' These base-class settings are fixed values, repeated in the other constructor, so
            ' every instance carries the same database, year, schema, update order and namespace.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub


        ''' <summary>
        ''' Used when rebuilding from a schema. It takes only the name of the given table and none
        ''' of bridator columns. Those arrive later through the merge and are bound by InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            ' Only the name is taken from the source table, and InitClass is not called, so the
            ' table starts with no columns and no primary key.
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub


        ''' <summary>
        ''' Binds each column field by name. A column missing from the table leaves bridator field
        ''' Nothing, and the matching row property then fails when used.
        ''' </summary>
        Friend Sub InitVars()

            Me.dcFLAG = Me.Columns("FLAG")

            Me.dcDatVar = Me.Columns("DatVar")

            Me.dcOraVar = Me.Columns("OraVar")

            Me.dcFlagEdit = Me.Columns("FlagEdit")

            Me.dcChiavePadreDic = Me.Columns("ChiavePadreDic")

            Me.dcChiavePadreCustom = Me.Columns("ChiavePadreCustom")

            Me.dcChiaveCustom = Me.Columns("ChiaveCustom")

            Me.dcChiaveMov = Me.Columns("ChiaveMov")

            Me.dcQuadro = Me.Columns("Quadro")

            Me.dcAnno = Me.Columns("Anno")

            Me.dcEstensione = Me.Columns("Estensione")

            Me.dcComma_Est = Me.Columns("Comma_Est")

            Me.dcDataIni = Me.Columns("DataIni")

            Me.dcDataFin = Me.Columns("DataFin")

            Me.dcCodReg = Me.Columns("CodReg")

            Me.dcCodCom = Me.Columns("CodCom")

            Me.dcTipologiaCosti = Me.Columns("TipologiaCosti")

            Me.dcCostiAgev = Me.Columns("CostiAgev")

            Me.dcIntAiuto = Me.Columns("IntAiuto")

            Me.dcImpAiutoSpet = Me.Columns("ImpAiutoSpet")

            Me.dcCodAtt = Me.Columns("CodAtt")

            Me.dcSettore = Me.Columns("Settore")

            Me.dcTipoSIEG = Me.Columns("TipoSIEG")

            Me.dcTipoNorma = Me.Columns("TipoNorma")

            Me.dcCodRegBase = Me.Columns("CodRegBase")

            Me.dcNumero = Me.Columns("Numero")

            Me.dcArticolo = Me.Columns("Articolo")

            Me.dcComma_Num = Me.Columns("Comma_Num")

            Me.dcComma_Let = Me.Columns("Comma_Let")

            Me.dcCodCar = Me.Columns("CodCar")

            Me.dcTipoAiuto = Me.Columns("TipoAiuto")

            Me.dcSys_NumArc = Me.Columns("Sys_NumArc")

            Me.dcSys_Identity = Me.Columns("Sys_Identity")

            Me.dcSys_NumDic = Me.Columns("Sys_NumDic")

        End Sub

        Private Sub InitClass()

            ' Every column is created with no expression and mapped as an XML element, so it is
            ' written as a child element when the table is saved as XML.
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength makes the table reject a longer string when it is stored, so FLAG holds at
            ' most one character.
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(Me.dcFLAG)


            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVar allows six characters, which fits a day, month and year of two digits each.
            Me.dcDatVar.MaxLength = 6
            Me.Columns.Add(Me.dcDatVar)


            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' OraVar allows four characters, which fits hours and minutes of two digits each.
            Me.dcOraVar.MaxLength = 4
            Me.Columns.Add(Me.dcOraVar)


            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            Me.Columns.Add(Me.dcFlagEdit)


            Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            ' The PK entry is extended metadata that the table itself does not act on. The key the
            ' table enforces is the unique constraint added at the end of InitClass.
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiavePadreDic)


            Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiavePadreCustom)


            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiaveCustom)


            Me.dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveMov.MaxLength = 4
            Me.dcChiaveMov.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiaveMov)


            ' Short-typed columns such as this one are the ones whose row setters check the value
            ' against a list before storing it.
            Me.dcQuadro = New DataColumn("Quadro", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQuadro)


            Me.dcAnno = New DataColumn("Anno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAnno.MaxLength = 4
            Me.Columns.Add(Me.dcAnno)


            Me.dcEstensione = New DataColumn("Estensione", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcEstensione)


            Me.dcComma_Est = New DataColumn("Comma_Est", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcComma_Est)


            ' DataIni and DataFin are stored as eight-character strings, not as dates, so the
            ' table applies no date validation or ordering.
            Me.dcDataIni = New DataColumn("DataIni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataIni.MaxLength = 8
            Me.Columns.Add(Me.dcDataIni)


            Me.dcDataFin = New DataColumn("DataFin", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataFin.MaxLength = 8
            Me.Columns.Add(Me.dcDataFin)


            Me.dcCodReg = New DataColumn("CodReg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodReg.MaxLength = 2
            Me.Columns.Add(Me.dcCodReg)


            Me.dcCodCom = New DataColumn("CodCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodCom.MaxLength = 4
            Me.Columns.Add(Me.dcCodCom)


            Me.dcTipologiaCosti = New DataColumn("TipologiaCosti", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTipologiaCosti)


            ' CostiAgev and ImpAiutoSpet are 64-bit integers, and IntAiuto below is a Decimal.
            ' Each of the three has a read-only row overload that takes a Boolean.
            Me.dcCostiAgev = New DataColumn("CostiAgev", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCostiAgev)


            Me.dcIntAiuto = New DataColumn("IntAiuto", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIntAiuto)


            Me.dcImpAiutoSpet = New DataColumn("ImpAiutoSpet", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcImpAiutoSpet)


            Me.dcCodAtt = New DataColumn("CodAtt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAtt.MaxLength = 6
            Me.Columns.Add(Me.dcCodAtt)


            Me.dcSettore = New DataColumn("Settore", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcSettore)


            Me.dcTipoSIEG = New DataColumn("TipoSIEG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTipoSIEG)


            Me.dcTipoNorma = New DataColumn("TipoNorma", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTipoNorma)


            Me.dcCodRegBase = New DataColumn("CodRegBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodRegBase.MaxLength = 2
            Me.Columns.Add(Me.dcCodRegBase)


            Me.dcNumero = New DataColumn("Numero", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumero.MaxLength = 5
            Me.Columns.Add(Me.dcNumero)


            Me.dcArticolo = New DataColumn("Articolo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcArticolo.MaxLength = 5
            Me.Columns.Add(Me.dcArticolo)


            Me.dcComma_Num = New DataColumn("Comma_Num", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComma_Num.MaxLength = 5
            Me.Columns.Add(Me.dcComma_Num)


            Me.dcComma_Let = New DataColumn("Comma_Let", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComma_Let.MaxLength = 5
            Me.Columns.Add(Me.dcComma_Let)


            Me.dcCodCar = New DataColumn("CodCar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CodCar is the longest string column, at twenty characters.
            Me.dcCodCar.MaxLength = 20
            Me.Columns.Add(Me.dcCodCar)


            Me.dcTipoAiuto = New DataColumn("TipoAiuto", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTipoAiuto)


            ' Sys_NumArc is the fifth primary key column but, unlike the four Chiave columns, it
            ' carries no PK extended property.
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            Me.Columns.Add(Me.dcSys_NumArc)


            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_Identity never accepts DBNull, but a new row always gets a generated value, so
            ' it needs no explicit assignment.
            Me.dcSys_Identity.AllowDBNull = False
            ' With seed 1 and step 1, the first row created in a new table gets 1, the next 2, and
            ' so on.
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(Me.dcSys_Identity)

            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_NumDic has no default and does not accept DBNull, so Rows.Add throws unless the
            ' caller sets it first.
            Me.dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(Me.dcSys_NumDic)

            ' Passing True makes this constraint the primary key, which also makes bridator five
            ' columns non-nullable. FindByKey depends on this key and on bridator column order. Every
            ' key column must be set before a row is added, and a repeated combination is refused.
            Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_348", New System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcChiaveMov, Me.dcSys_NumArc}, True))

        End Sub

        ''' <summary>
        ''' The column accessors return the bound fields directly, so each returns Nothing until
        ''' InitClass or InitVars has set its field.
        ''' </summary>
        Public ReadOnly Property FLAGColumn As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn As DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn As DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn As DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreDicColumn As DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn As DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveMovColumn As DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property

        Public ReadOnly Property QuadroColumn As DataColumn
            Get
                Return Me.dcQuadro
            End Get
        End Property

        Public ReadOnly Property AnnoColumn As DataColumn
            Get
                Return Me.dcAnno
            End Get
        End Property

        Public ReadOnly Property EstensioneColumn As DataColumn
            Get
                Return Me.dcEstensione
            End Get
        End Property

        Public ReadOnly Property Comma_EstColumn As DataColumn
            Get
                Return Me.dcComma_Est
            End Get
        End Property

        Public ReadOnly Property DataIniColumn As DataColumn
            Get
                Return Me.dcDataIni
            End Get
        End Property

        Public ReadOnly Property DataFinColumn As DataColumn
            Get
                Return Me.dcDataFin
            End Get
        End Property

        Public ReadOnly Property CodRegColumn As DataColumn
            Get
                Return Me.dcCodReg
            End Get
        End Property

        Public ReadOnly Property CodComColumn As DataColumn
            Get
                Return Me.dcCodCom
            End Get
        End Property

        Public ReadOnly Property TipologiaCostiColumn As DataColumn
            Get
                Return Me.dcTipologiaCosti
            End Get
        End Property

        Public ReadOnly Property CostiAgevColumn As DataColumn
            Get
                Return Me.dcCostiAgev
            End Get
        End Property

        Public ReadOnly Property IntAiutoColumn As DataColumn
            Get
                Return Me.dcIntAiuto
            End Get
        End Property

        Public ReadOnly Property ImpAiutoSpetColumn As DataColumn
            Get
                Return Me.dcImpAiutoSpet
            End Get
        End Property

        Public ReadOnly Property CodAttColumn As DataColumn
            Get
                Return Me.dcCodAtt
            End Get
        End Property

        Public ReadOnly Property SettoreColumn As DataColumn
            Get
                Return Me.dcSettore
            End Get
        End Property

        Public ReadOnly Property TipoSIEGColumn As DataColumn
            Get
                Return Me.dcTipoSIEG
            End Get
        End Property

        Public ReadOnly Property TipoNormaColumn As DataColumn
            Get
                Return Me.dcTipoNorma
            End Get
        End Property

        Public ReadOnly Property CodRegBaseColumn As DataColumn
            Get
                Return Me.dcCodRegBase
            End Get
        End Property

        Public ReadOnly Property NumeroColumn As DataColumn
            Get
                Return Me.dcNumero
            End Get
        End Property

        Public ReadOnly Property ArticoloColumn As DataColumn
            Get
                Return Me.dcArticolo
            End Get
        End Property

        Public ReadOnly Property Comma_NumColumn As DataColumn
            Get
                Return Me.dcComma_Num
            End Get
        End Property

        Public ReadOnly Property Comma_LetColumn As DataColumn
            Get
                Return Me.dcComma_Let
            End Get
        End Property

        Public ReadOnly Property CodCarColumn As DataColumn
            Get
                Return Me.dcCodCar
            End Get
        End Property

        Public ReadOnly Property TipoAiutoColumn As DataColumn
            Get
                Return Me.dcTipoAiuto
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including any marked Deleted and not yet accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property


        ''' <summary>
        ''' Casts the row at that position to the typed row. An index outside 0 to Count minus 1
        ''' makes Rows throw.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_348Row
            Get
                Return CType(Me.Rows(index), _750_348Row)
            End Get
        End Property

        ''' <summary>
        ''' Rebinds the copy's column fields by name, so bridator accessors use bridator own columns rather
        ''' than those of the source table.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim dt As _750_348DataTable = CType(MyBase.Clone, _750_348DataTable)
            dt.InitVars()
            Return dt
        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the result is always a typed row. It stays
        ''' detached, and outside any key checks, until it is added.
        ''' </summary>
        Public Function New_750_348Row() As _750_348Row
            Return CType(Me.NewRow, _750_348Row)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row from the collection rather than leaving a Deleted row for
        ''' change tracking, so the removal does not show up among pending changes.
        ''' </summary>
        Public Sub Remove_750_348Row(ByVal row As _750_348Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding checks the primary key and the non-null columns. A row with any key column unset,
        ''' with Sys_NumDic unset or with a key combination already present makes this throw.
        ''' </summary>
        Public Sub Add_750_348Row(ByVal row As _750_348Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Yields rows as plain DataRow objects, so callers cast each one to _750_348Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Every row the table creates, whether from NewRow, a load or a merge, passes through
        ''' here, so all rows are of the typed class.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_348Row(builder)
        End Function

        ''' <summary>
        ''' Lets the base table build arrays of the typed row class, for example the result of
        ''' Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_348Row)
        End Function


        ''' <summary>
        ''' The five arguments must come in the key's column order: ChiavePadreDic,
        ''' ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_348Row
            ' Returns Nothing when no row has all five values. For example, a row stored with the
            ' keys "0001", "001", "002", "0003", "001" is found only when those same five strings
            ' are passed in that order. A table with no primary key, such as one rebuilt from a
            ' schema lacking it, makes Find throw.
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_348Row)
        End Function
    End Class

    ''' <summary>
    ''' Typed row for 750_348. Each property reads and writes bridator column through the DataRowBase
    ''' helpers, passing the column name along.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_348Row
        Inherits DataRowBase
        ''' <summary>
        ''' Set once in the constructor, and the table does not change for the row's lifetime, so
        ''' every property uses the same column fields.
        ''' </summary>
        Private dt750_348 As _750_348DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)

            ' The owning table is cached once. Every accessor reaches bridator columns through this
            ' field, so the table's column fields must already be bound when rows are read.
            Me.dt750_348 = CType(Me.Table, _750_348DataTable)


        End Sub


        ''' <summary>
        ''' Tipo di alimentazione del movimento, può contenere i seguenti valori:	<br/>
        ''' 	R	Movimento Residente (Immesso in maniera automatica)
        ''' </summary>
        Public Property FLAG() As String
            Get
                ' Item reads the current value of the column, and the DataRowBase helper receives
                ' it with the column name. Reading a row that is marked Deleted makes Item throw
                ' before the helper runs.
                Return GetFieldString(Me.Item(Me.dt750_348.FLAGColumn), Me.dt750_348.FLAGColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                ' SetField receives the row's current value, the new value and the column name. A
                ' string longer than the column's MaxLength is refused by the table.
                SetField(Me.Item(Me.dt750_348.FLAGColumn), value, Me.dt750_348.FLAGColumn.ColumnName)

            End Set
        End Property


        ''' <summary>
        ''' Data ultima variazione (giorno, mese, anno) - nel formato GGMMAA
        ''' </summary>
        Public Property DatVar() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.DatVarColumn), Me.dt750_348.DatVarColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.DatVarColumn), value, Me.dt750_348.DatVarColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Ora ultima variazione nel formato HHMM
        ''' </summary>
        Public Property OraVar() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.OraVarColumn), Me.dt750_348.OraVarColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.OraVarColumn), value, Me.dt750_348.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.FlagEditColumn), Me.dt750_348.FlagEditColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.FlagEditColumn), value, Me.dt750_348.FlagEditColumn.ColumnName)

            End Set
        End Property


        ''' <summary>
        ''' Chiave di collegamento al record dell'azienda
        ''' </summary>
        Public Property ChiavePadreDic() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.ChiavePadreDicColumn), Me.dt750_348.ChiavePadreDicColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.ChiavePadreDicColumn), value, Me.dt750_348.ChiavePadreDicColumn.ColumnName)

            End Set
        End Property


        ''' <summary>
        ''' Chiave di collegamento al record Custom
        ''' </summary>
        Public Property ChiavePadreCustom() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.ChiavePadreCustomColumn), Me.dt750_348.ChiavePadreCustomColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.ChiavePadreCustomColumn), value, Me.dt750_348.ChiavePadreCustomColumn.ColumnName)

            End Set
        End Property


        ''' <summary>
        ''' Chiave progressiva del Custom
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.ChiaveCustomColumn), Me.dt750_348.ChiaveCustomColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.ChiaveCustomColumn), value, Me.dt750_348.ChiaveCustomColumn.ColumnName)

            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.ChiaveMovColumn), Me.dt750_348.ChiaveMovColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.ChiaveMovColumn), value, Me.dt750_348.ChiaveMovColumn.ColumnName)

            End Set
        End Property


        ''' <summary>
        ''' Quadro di riferimento
        ''' </summary>
        Public Property Quadro() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_348.QuadroColumn), Me.dt750_348.QuadroColumn.ColumnName)

            End Get
            Set(ByVal value As Short)

                ' The list is searched as plain text, so a value passes whenever its digits appear
                ' anywhere in the string. For example, 2 is found and stored, while 7 or -1 is not
                ' found.
                Dim strValue As String = "0|1|2|3"
                ' Only the Else branch writes the column. A value not found leaves the stored
                ' value unchanged.
                If Not strValue.Contains(value.ToString) Then
                    ' The message box waits for the user. The setter then returns without storing
                    ' and without raising an error, so the assignment gives the caller no sign
                    ' that it was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Quadro della tabella 750_348", value.ToString))
                Else
                    ' Boxes the Short and passes it to the DataRowBase helper with the column
                    ' name, as the unchecked setters do.
                    SetField(Me.Item(Me.dt750_348.QuadroColumn), value, Me.dt750_348.QuadroColumn.ColumnName)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Anno di riferimento
        ''' </summary>
        Public Property Anno() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.AnnoColumn), Me.dt750_348.AnnoColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.AnnoColumn), value, Me.dt750_348.AnnoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Estensione al neofondo l. 205 (effetto anno prec)
        ''' </summary>
        Public Property Estensione() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_348.EstensioneColumn), Me.dt750_348.EstensioneColumn.ColumnName)

            End Get
            Set(ByVal value As Short)

                ' The list runs 0 through 31, searched as text. For example, 31 is found and
                ' stored, while 32 is not found and shows the message.
                Dim strValue As String = "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31"
                If Not strValue.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Estensione della tabella 750_348", value.ToString))
                Else
                    SetField(Me.Item(Me.dt750_348.EstensioneColumn), value, Me.dt750_348.EstensioneColumn.ColumnName)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Comma dell'estensione al neofondo l. 205 (effetto anno prec)
        ''' </summary>
        Public Property Comma_Est() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_348.Comma_EstColumn), Me.dt750_348.Comma_EstColumn.ColumnName)

            End Get
            Set(ByVal value As Short)

                ' Same list and text search as Estensione, so a Comma_Est of 32 or above, or any
                ' negative value, is refused with a message.
                Dim strValue As String = "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31"
                If Not strValue.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Comma_Est della tabella 750_348", value.ToString))
                Else
                    SetField(Me.Item(Me.dt750_348.Comma_EstColumn), value, Me.dt750_348.Comma_EstColumn.ColumnName)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Data di inizio di validità della norma
        ''' </summary>
        Public Property DataIni() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.DataIniColumn), Me.dt750_348.DataIniColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.DataIniColumn), value, Me.dt750_348.DataIniColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Data di fine di validità della norma
        ''' </summary>
        Public Property DataFin() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.DataFinColumn), Me.dt750_348.DataFinColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.DataFinColumn), value, Me.dt750_348.DataFinColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Codice Regione
        ''' </summary>
        Public Property CodReg() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.CodRegColumn), Me.dt750_348.CodRegColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.CodRegColumn), value, Me.dt750_348.CodRegColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Comune fondo non perequato
        ''' </summary>
        Public Property CodCom() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.CodComColumn), Me.dt750_348.CodComColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.CodComColumn), value, Me.dt750_348.CodComColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' É il numero che identifica il tipo di costi agevolati che formano la base del contributo
        ''' </summary>
        Public Property TipologiaCosti() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_348.TipologiaCostiColumn), Me.dt750_348.TipologiaCostiColumn.ColumnName)

            End Get
            Set(ByVal value As Short)

                ' The list jumps from 20 to 31, so 21 through 30 are refused. For example, 25
                ' shows the message and leaves the column unchanged, while 31 is stored.
                Dim strValue As String = "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|31"
                If Not strValue.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipologiaCosti della tabella 750_348", value.ToString))
                Else
                    SetField(Me.Item(Me.dt750_348.TipologiaCostiColumn), value, Me.dt750_348.TipologiaCostiColumn.ColumnName)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Costi da contabilità dell'anno di competenza che formano la base di calcolo (in unità di Euro)
        ''' </summary>
        Public Property CostiAgev() As Long
            Get
                ' Reads with the Boolean False. The overload below passes the caller's value to
                ' the same helper instead.
                Return GetFieldlong(Me.Item(Me.dt750_348.CostiAgevColumn), Me.dt750_348.CostiAgevColumn.ColumnName, False)

            End Get
            Set(ByVal value As Long)
                SetField(Me.Item(Me.dt750_348.CostiAgevColumn), value, Me.dt750_348.CostiAgevColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Costi da contabilità dell'anno di competenza che formano la base di calcolo (in unità di Euro)
        ''' </summary>
        Public ReadOnly Property CostiAgev(ByVal bolNegative As Boolean) As Long
            Get
                ' Read-only, so a value is written only through the parameterless CostiAgev
                ' property.
                Return GetFieldlong(Me.Item(Me.dt750_348.CostiAgevColumn), Me.dt750_348.CostiAgevColumn.ColumnName, bolNegative)

            End Get
        End Property

        Public Property IntAiuto() As Decimal
            Get
                ' The parameterless read passes False to GetFieldDec, the same as the read-only
                ' overload called with False.
                Return GetFieldDec(Me.Item(Me.dt750_348.IntAiutoColumn), Me.dt750_348.IntAiutoColumn.ColumnName, False)

            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_348.IntAiutoColumn), value, Me.dt750_348.IntAiutoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Differs from IntAiuto only in the Boolean passed on to GetFieldDec.
        ''' </summary>
        Public ReadOnly Property IntAiuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_348.IntAiutoColumn), Me.dt750_348.IntAiutoColumn.ColumnName, bolNegative)

            End Get
        End Property

        Public Property ImpAiutoSpet() As Long
            Get
                ' Same pattern as CostiAgev: False here, and the caller's choice in the read-only
                ' overload.
                Return GetFieldlong(Me.Item(Me.dt750_348.ImpAiutoSpetColumn), Me.dt750_348.ImpAiutoSpetColumn.ColumnName, False)

            End Get
            Set(ByVal value As Long)
                SetField(Me.Item(Me.dt750_348.ImpAiutoSpetColumn), value, Me.dt750_348.ImpAiutoSpetColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpAiutoSpet(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_348.ImpAiutoSpetColumn), Me.dt750_348.ImpAiutoSpetColumn.ColumnName, bolNegative)

            End Get
        End Property


        ''' <summary>
        ''' Attività svolta
        ''' </summary>
        Public Property CodAtt() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.CodAttColumn), Me.dt750_348.CodAttColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.CodAttColumn), value, Me.dt750_348.CodAttColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Settore
        ''' </summary>
        Public Property Settore() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_348.SettoreColumn), Me.dt750_348.SettoreColumn.ColumnName)

            End Get
            Set(ByVal value As Short)

                ' The list holds 0 through 5, searched as text. For example, 3 is stored, while 6
                ' shows the message and leaves the column unchanged.
                Dim strValue As String = "0|1|2|3|4|5"
                If Not strValue.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Settore della tabella 750_348", value.ToString))
                Else
                    SetField(Me.Item(Me.dt750_348.SettoreColumn), value, Me.dt750_348.SettoreColumn.ColumnName)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Tipo di SIEG
        ''' </summary>
        Public Property TipoSIEG() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_348.TipoSIEGColumn), Me.dt750_348.TipoSIEGColumn.ColumnName)

            End Get
            Set(ByVal value As Short)

                ' The list holds 0 through 13, so 14 is refused with the message and 13 is stored.
                Dim strValue As String = "0|1|2|3|4|5|6|7|8|9|10|11|12|13"
                If Not strValue.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSIEG della tabella 750_348", value.ToString))
                Else
                    SetField(Me.Item(Me.dt750_348.TipoSIEGColumn), value, Me.dt750_348.TipoSIEGColumn.ColumnName)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Tipo Norma
        ''' </summary>
        Public Property TipoNorma() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_348.TipoNormaColumn), Me.dt750_348.TipoNormaColumn.ColumnName)

            End Get
            Set(ByVal value As Short)

                ' The same list as Settore, 0 through 5, so 6 or above, or a negative value, is
                ' refused with the message.
                Dim strValue As String = "0|1|2|3|4|5"
                If Not strValue.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoNorma della tabella 750_348", value.ToString))
                Else
                    SetField(Me.Item(Me.dt750_348.TipoNormaColumn), value, Me.dt750_348.TipoNormaColumn.ColumnName)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Codice Regione della base riparto esercizio precedente di cui al progressivo 345
        ''' </summary>
        Public Property CodRegBase() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.CodRegBaseColumn), Me.dt750_348.CodRegBaseColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.CodRegBaseColumn), value, Me.dt750_348.CodRegBaseColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Numero
        ''' </summary>
        Public Property Numero() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.NumeroColumn), Me.dt750_348.NumeroColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.NumeroColumn), value, Me.dt750_348.NumeroColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Articolo
        ''' </summary>
        Public Property Articolo() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.ArticoloColumn), Me.dt750_348.ArticoloColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.ArticoloColumn), value, Me.dt750_348.ArticoloColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Comma numerico
        ''' </summary>
        Public Property Comma_Num() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.Comma_NumColumn), Me.dt750_348.Comma_NumColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.Comma_NumColumn), value, Me.dt750_348.Comma_NumColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Comma letterale
        ''' </summary>
        Public Property Comma_Let() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.Comma_LetColumn), Me.dt750_348.Comma_LetColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.Comma_LetColumn), value, Me.dt750_348.Comma_LetColumn.ColumnName)
            End Set
        End Property


        Public Property CodCar() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_348.CodCarColumn), Me.dt750_348.CodCarColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.CodCarColumn), value, Me.dt750_348.CodCarColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Tipo dell'Aiuto
        ''' </summary>
        Public Property TipoAiuto() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_348.TipoAiutoColumn), Me.dt750_348.TipoAiutoColumn.ColumnName)

            End Get
            Set(ByVal value As Short)

                ' The list holds 0 through 6. For example, 7 shows the message and the previous
                ' value stays in the column.
                Dim strValue As String = "0|1|2|3|4|5|6"
                If Not strValue.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoAiuto della tabella 750_348", value.ToString))
                Else
                    SetField(Me.Item(Me.dt750_348.TipoAiutoColumn), value, Me.dt750_348.TipoAiutoColumn.ColumnName)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Chiave speciale per la gestione degli archivi paralleli
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                ' Sys_NumArc is the last key column, so FindByKey needs it as its fifth argument.
                Return GetFieldString(Me.Item(Me.dt750_348.Sys_NumArcColumn), Me.dt750_348.Sys_NumArcColumn.ColumnName)

            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_348.Sys_NumArcColumn), value, Me.dt750_348.Sys_NumArcColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Progressivo chiave dentro il progressivo dictionary 
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                ' The value is generated by the table when the row is created, so reading it on a
                ' new detached row already gives a number.
                Return GetFieldInt(Me.Item(Me.dt750_348.Sys_IdentityColumn), Me.dt750_348.Sys_IdentityColumn.ColumnName)

            End Get
            Set(ByVal value As Integer)
                ' An explicit write replaces the generated number. Sys_Identity is not part of the
                ' primary key, so a repeated value is not refused.
                SetField(Me.Item(Me.dt750_348.Sys_IdentityColumn), value, Me.dt750_348.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Progressivo dictionary 
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                ' Sys_NumDic does not accept DBNull, so a row must have a value written here
                ' before it is added to the table.
                Return GetFieldInt(Me.Item(Me.dt750_348.Sys_NumDicColumn), Me.dt750_348.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                SetField(Me.Item(Me.dt750_348.Sys_NumDicColumn), value, Me.dt750_348.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class


    ''' <summary>
    ''' Copies the data set's schema without its rows, then rebinds the typed table field in the
    ''' copy.
    ''' </summary>
    Public Overrides Function Clone() As DataSet

        ' The base Clone returns an instance of this class, so the cast succeeds.
        Dim cln As ds750_348 = CType(MyBase.Clone, ds750_348)
        ' Without this call, the copy's _750_348 property would not refer to the table now held in
        ' the copy's Tables collection.
        cln.InitVars()

        Return cln
    End Function


End Class
