''' <summary>
''' Defines a serializable typed DataSet that holds one typed table, named "750_112", whose nested
''' classes expose each column and each row cell through strongly typed members. A new instance
''' builds its schema in code through InitClass. A deserialized one rebuilds its schema from the
''' "XmlSchema" string carried in the SerializationInfo, merges it in, and then rebinds the cached
''' table and column fields through InitVars. The DataSet caches its table in a field, the table
''' caches its columns in fields, and each row caches its table, so InitVars must run whenever the
''' table or its columns are replaced, as both Clone overrides do. Row properties read and write
''' cells through helper methods of the row base class, and three integer properties limit the
''' values they accept.
''' </summary>
<Global.System.Serializable(), _
 Global.System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_112
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached reference to the typed table, returned by the _750_112 property. InitClass sets it to
    ''' the table it creates, and InitVars re-reads it from Tables by name. It stays Nothing after
    ''' deserialization when the schema held no table of that name.
    ''' </summary>
    Private dt750_112 As _750_112DataTable

    ''' <summary>
    ''' Builds the schema in code through InitClass, so the DataSet starts with the typed table, its
    ''' columns and its key, and with no rows.
    ''' </summary>
    Public Sub New()
        ' This area contains your custom code and must be preserved
        Me.InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization path. When the schema is present as an XML string under "XmlSchema", the
    ''' typed table is rebuilt from it; otherwise the schema is built in code. Either way, row data
    ''' is read only afterwards by GetSerializationData, so the tables must exist before that call.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                      ByVal context As System.Runtime.Serialization.StreamingContext)
        ' This area contains your custom code and must be preserved
        ' Get the XmlSchema
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        ' A Nothing schema means the serialized data carried no schema string, so the fixed schema
        ' from InitClass is used instead.
        If Not (strSchema Is Nothing) Then
            ' We know the DataSet schema
            Dim ds As New Global.System.Data.DataSet
            ' The schema is parsed into a separate DataSet only so its tables and settings can be
            ' read; the steps below copy what is needed into this instance.
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            ' The typed table is created only when the schema names it. Otherwise this DataSet
            ' ends up with just the tables the Merge adds, and InitVars leaves the cached field
            ' Nothing.
            If Not ds.Tables("750_112") Is Nothing Then
                ' The constructor used here passes only the table name on and adds no columns
                ' itself. The columns arrive from the parsed schema through the Merge below.
                Me.Tables.Add(New _750_112DataTable(ds.Tables("750_112")))
            End If

            ' The name and the constraint setting are copied before the Merge, so the merged
            ' content is handled under the same EnforceConstraints value as the parsed schema.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints

            ' MissingSchemaAction.Add makes the Merge add to the typed table each column the
            ' schema defines that the table lacks, and add any table this DataSet lacks.
            ' preserveChanges False lets the incoming side win.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            ' Must follow the Merge. InitVars looks each column up by name and would find none
            ' before the columns were merged in.
            Me.InitVars()

        Else
            ' No schema string was found, so the fixed schema is built exactly as the
            ' parameterless constructor does.
            Me.InitClass()
        End If
        ' Loads the serialized row data into the tables prepared above. It runs on both branches,
        ' so the schema must already match the data.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Binds dt750_112 to the table named "750_112" and, when that table exists, rebinds bridator column
    ''' fields. The CType throws InvalidCastException if a table with that name exists but is not a
    ''' _750_112DataTable.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_112 = CType(Me.Tables("750_112"), _750_112DataTable)
        If Not (Me.dt750_112 Is Nothing) Then Me.dt750_112.InitVars()
    End Sub
    ''' <summary>
    ''' Builds the fixed schema: it sets the DataSet name and constraint checking, then creates the
    ''' typed table, whose parameterless constructor adds the columns and the key.
    ''' </summary>
    Private Sub InitClass()

        Me.DataSetName = "ds750_112"
        ' With constraints enforced, the table's unique key and non-null columns are checked as
        ' each row is added or changed, rather than deferred.
        Me.EnforceConstraints = True

        ' The parameterless table constructor runs the table's InitClass, so its column fields are
        ' already bound and no InitVars call is needed on this path.
        Me.dt750_112 = New _750_112DataTable
        ' Adding the table to Tables makes it reachable by name and type, which InitVars and
        ' GetTabellaByType rely on.
        Me.Tables.Add(Me.dt750_112)

    End Sub

    ''' <summary>
    ''' Returning False tells DataSet that the Tables property need not be persisted on its own.
    ''' Here the tables come back through the schema string read by the serialization constructor.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Same as for Tables; InitClass adds no relations.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean

        Return False

    End Function


    ''' <summary>
    ''' Scans the tables in collection order and returns the first one whose runtime type is exactly
    ''' objtype; a subclass or a base type does not match. Nothing is returned when no table
    ''' matches. For example, GetType(ds750_112._750_112DataTable) returns the typed table, while
    ''' GetType(DataTableBase) returns Nothing because no table's type is exactly that base class.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase

        For Each t As Global.System.Data.DataTable In Me.Tables
            If (t.GetType() Is objtype) Then

                ' The cast holds only when the matched type derives from DataTableBase. Passing a
                ' plain DataTable-derived type that matches a table raises InvalidCastException
                ' here.
                Return CType(t, Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase)

            End If
        Next
        Return Nothing

    End Function
    ''' <summary>
    ''' Returns the cached field, so it reflects the last InitClass or InitVars run and may be
    ''' Nothing after deserialization.
    ''' </summary>
    ReadOnly Property _750_112() As _750_112DataTable
        Get
            Return Me.dt750_112
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' DataSet.Clone copies the structure but no rows; the cast relies on the copy being an
        ' instance of this class.
        Dim cln As ds750_112 = CType(MyBase.Clone, ds750_112)
        ' Re-reads the clone's own table by name, so the clone's cached field matches the clone's
        ' Tables collection.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Typed table for "750_112". Bridator column fields are set by InitClass for a new table, or by
    ''' InitVars once the columns exist. After the constructor taking a table and before InitVars,
    ''' they are Nothing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> Public Class _750_112DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' These fields cache the table's DataColumn objects, so the typed row properties skip a
        ''' name lookup on each access. Each field is set either when InitClass creates the column
        ''' or when InitVars finds it by name.
        ''' </summary>
        Private dcFLAG As Global.System.Data.DataColumn
        Private dcDatVar As Global.System.Data.DataColumn
        Private dcOraVar As Global.System.Data.DataColumn
        Private dcFlagEdit As Global.System.Data.DataColumn
        Private dcChiavePadreDic As Global.System.Data.DataColumn
        Private dcChiavePadreCustom As Global.System.Data.DataColumn
        Private dcChiaveCustom As Global.System.Data.DataColumn
        Private dcCalc_RT As Global.System.Data.DataColumn
        Private dcDenomNave As Global.System.Data.DataColumn
        Private dcNumReg As Global.System.Data.DataColumn
        Private dcCodComIscr As Global.System.Data.DataColumn
        Private dcComIscr As Global.System.Data.DataColumn
        Private dcCapIscr As Global.System.Data.DataColumn
        Private dcNumIMO As Global.System.Data.DataColumn
        Private dcCodEst As Global.System.Data.DataColumn
        Private dcDesEst As Global.System.Data.DataColumn
        Private dcCategTipo As Global.System.Data.DataColumn
        Private dcNominativoInt As Global.System.Data.DataColumn
        Private dcNumCad As Global.System.Data.DataColumn
        Private dcGG As Global.System.Data.DataColumn
        Private dcCodFisFondo As Global.System.Data.DataColumn
        Private dcImpAnnuo As Global.System.Data.DataColumn
        Private dcCodice As Global.System.Data.DataColumn
        Private dcCodFisA As Global.System.Data.DataColumn
        Private dcStazzaLorda As Global.System.Data.DataColumn
        Private dcStazzaNetta As Global.System.Data.DataColumn
        Private dcReddG As Global.System.Data.DataColumn
        Private dcNumG As Global.System.Data.DataColumn
        Private dcReddito As Global.System.Data.DataColumn
        Private dcOpStra As Global.System.Data.DataColumn
        Private dcCodFisB As Global.System.Data.DataColumn
        Private dcNaveUE As Global.System.Data.DataColumn
        Private dcSys_NumArc As Global.System.Data.DataColumn
        Private dcSys_Identity As Global.System.Data.DataColumn
        Private dcSys_NumDic As Global.System.Data.DataColumn

        ''' <summary>
        ''' Builds bridator own columns and key. The settings below are repeated in the other
        ''' constructor, and the two must stay in step because only one of them runs for a given
        ''' instance.
        ''' </summary>
        Friend Sub New()
            ' The base receives the fixed table name. InitClass then adds the columns and the
            ' unique key before the base-class settings below are assigned, so InitClass cannot
            ' depend on those settings.
            MyBase.New("750_112")
            Me.InitClass()
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0

            ProgramNs = "obbedor"
        End Sub
        ''' <summary>
        ''' Only the source table's name is used: its columns, rows and constraints are not copied,
        ''' and InitClass does not run. The table starts with no columns of its own, and the caller
        ''' must supply them and then call InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0

            ProgramNs = "obbedor"
        End Sub
        ''' <summary>
        ''' Rebinds each column field by name after the columns were added from outside, as by the
        ''' Merge in the DataSet's serialization constructor. A name lookup on the Columns
        ''' collection returns Nothing for a missing column, so a column absent from the schema
        ''' fails later, when its typed row property is used, rather than here.
        ''' </summary>
        Friend Sub InitVars()

            Me.dcFLAG = Me.Columns("FLAG")
            Me.dcDatVar = Me.Columns("DatVar")
            Me.dcOraVar = Me.Columns("OraVar")
            Me.dcFlagEdit = Me.Columns("FlagEdit")
            Me.dcChiavePadreDic = Me.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = Me.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = Me.Columns("ChiaveCustom")
            Me.dcCalc_RT = Me.Columns("Calc_RT")
            Me.dcDenomNave = Me.Columns("DenomNave")
            Me.dcNumReg = Me.Columns("NumReg")
            Me.dcCodComIscr = Me.Columns("CodComIscr")
            Me.dcComIscr = Me.Columns("ComIscr")
            Me.dcCapIscr = Me.Columns("CapIscr")
            Me.dcNumIMO = Me.Columns("NumIMO")
            Me.dcCodEst = Me.Columns("CodEst")
            Me.dcDesEst = Me.Columns("DesEst")
            Me.dcCategTipo = Me.Columns("CategTipo")
            Me.dcNominativoInt = Me.Columns("NominativoInt")
            Me.dcNumCad = Me.Columns("NumCad")
            Me.dcGG = Me.Columns("GG")
            Me.dcCodFisFondo = Me.Columns("CodFisFondo")
            Me.dcImpAnnuo = Me.Columns("ImpAnnuo")
            Me.dcCodice = Me.Columns("Codice")
            Me.dcCodFisA = Me.Columns("CodFisA")
            Me.dcStazzaLorda = Me.Columns("StazzaLorda")
            Me.dcStazzaNetta = Me.Columns("StazzaNetta")
            Me.dcReddG = Me.Columns("ReddG")
            Me.dcNumG = Me.Columns("NumG")
            Me.dcReddito = Me.Columns("Reddito")
            Me.dcOpStra = Me.Columns("OpStra")
            Me.dcCodFisB = Me.Columns("CodFisB")
            Me.dcNaveUE = Me.Columns("NaveUE")
            Me.dcSys_NumArc = Me.Columns("Sys_NumArc")
            Me.dcSys_Identity = Me.Columns("Sys_Identity")
            Me.dcSys_NumDic = Me.Columns("Sys_NumDic")
        End Sub
        Private Sub InitClass()
            ' Columns are added in this order, which fixes their ordinal positions. Each string
            ' column gets a MaxLength, and assigning a longer string to its cell raises
            ' ArgumentException; the Int16, Int32, Int64 and Decimal columns have no length limit.
            Me.dcFLAG = New Global.System.Data.DataColumn("FLAG", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New Global.System.Data.DataColumn("DatVar", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            Me.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New Global.System.Data.DataColumn("OraVar", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            Me.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New Global.System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            Me.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadreDic = New Global.System.Data.DataColumn("ChiavePadreDic", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            ' The "PK" extended property is metadata stored on the column and enforces nothing by
            ' itself. It marks three of the five columns in the unique key built at the end of
            ' InitClass; Sys_NumArc and Sys_Identity are in that key without the marker.
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New Global.System.Data.DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New Global.System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiaveCustom)
            ' No default value is set on this or on the other numeric columns apart from
            ' Sys_Identity, so a new row holds DBNull in them until they are assigned.
            Me.dcCalc_RT = New Global.System.Data.DataColumn("Calc_RT", GetType(System.Int16), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_RT)
            Me.dcDenomNave = New Global.System.Data.DataColumn("DenomNave", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDenomNave.MaxLength = 60
            Me.Columns.Add(Me.dcDenomNave)
            Me.dcNumReg = New Global.System.Data.DataColumn("NumReg", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNumReg.MaxLength = 5
            Me.Columns.Add(Me.dcNumReg)
            Me.dcCodComIscr = New Global.System.Data.DataColumn("CodComIscr", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcCodComIscr.MaxLength = 4
            Me.Columns.Add(Me.dcCodComIscr)
            Me.dcComIscr = New Global.System.Data.DataColumn("ComIscr", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcComIscr.MaxLength = 28
            Me.Columns.Add(Me.dcComIscr)
            Me.dcCapIscr = New Global.System.Data.DataColumn("CapIscr", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcCapIscr.MaxLength = 5
            Me.Columns.Add(Me.dcCapIscr)
            Me.dcNumIMO = New Global.System.Data.DataColumn("NumIMO", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNumIMO.MaxLength = 7
            Me.Columns.Add(Me.dcNumIMO)
            Me.dcCodEst = New Global.System.Data.DataColumn("CodEst", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcCodEst.MaxLength = 3
            Me.Columns.Add(Me.dcCodEst)
            Me.dcDesEst = New Global.System.Data.DataColumn("DesEst", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDesEst.MaxLength = 25
            Me.Columns.Add(Me.dcDesEst)
            Me.dcCategTipo = New Global.System.Data.DataColumn("CategTipo", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcCategTipo.MaxLength = 40
            Me.Columns.Add(Me.dcCategTipo)
            Me.dcNominativoInt = New Global.System.Data.DataColumn("NominativoInt", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNominativoInt.MaxLength = 13
            Me.Columns.Add(Me.dcNominativoInt)
            Me.dcNumCad = New Global.System.Data.DataColumn("NumCad", GetType(System.Int16), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcNumCad)
            Me.dcGG = New Global.System.Data.DataColumn("GG", GetType(System.Int16), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcGG)
            Me.dcCodFisFondo = New Global.System.Data.DataColumn("CodFisFondo", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcCodFisFondo.MaxLength = 11
            Me.Columns.Add(Me.dcCodFisFondo)
            Me.dcImpAnnuo = New Global.System.Data.DataColumn("ImpAnnuo", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcImpAnnuo)
            Me.dcCodice = New Global.System.Data.DataColumn("Codice", GetType(System.Int16), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCodice)
            Me.dcCodFisA = New Global.System.Data.DataColumn("CodFisA", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcCodFisA.MaxLength = 16
            Me.Columns.Add(Me.dcCodFisA)
            Me.dcStazzaLorda = New Global.System.Data.DataColumn("StazzaLorda", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcStazzaLorda)
            Me.dcStazzaNetta = New Global.System.Data.DataColumn("StazzaNetta", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcStazzaNetta)
            Me.dcReddG = New Global.System.Data.DataColumn("ReddG", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcReddG)
            Me.dcNumG = New Global.System.Data.DataColumn("NumG", GetType(System.Int16), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcNumG)
            Me.dcReddito = New Global.System.Data.DataColumn("Reddito", GetType(System.Int64), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcReddito)
            Me.dcOpStra = New Global.System.Data.DataColumn("OpStra", GetType(System.Int16), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcOpStra)
            Me.dcCodFisB = New Global.System.Data.DataColumn("CodFisB", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcCodFisB.MaxLength = 11
            Me.Columns.Add(Me.dcCodFisB)
            Me.dcNaveUE = New Global.System.Data.DataColumn("NaveUE", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNaveUE.MaxLength = 1
            Me.Columns.Add(Me.dcNaveUE)
            Me.dcSys_NumArc = New Global.System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            Me.Columns.Add(Me.dcSys_NumArc)
            ' The table numbers Sys_Identity itself at NewRow time: the first row created gets 1,
            ' the second 2. AllowDBNull False keeps the column required.
            Me.dcSys_Identity = New Global.System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(Me.dcSys_Identity)
            ' Required but given no default and no auto-increment, so the value must be assigned
            ' before Add_750_112Row while constraints are enforced, or the add raises
            ' NoNullAllowedException.
            Me.dcSys_NumDic = New Global.System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(Me.dcSys_NumDic)
            ' The final True makes this five-column unique constraint the table's primary key,
            ' which FindByKey needs, and also makes those columns non-nullable. Uniqueness applies
            ' to the combination. For example, two rows that share ChiavePadreDic "A",
            ' ChiavePadreCustom "B", ChiaveCustom "C" and Sys_NumArc "D" but have Sys_Identity 1
            ' and 2 are both allowed.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Uqc750_112", New Global.System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, True))

        End Sub
        ''' <summary>
        ''' Returns the cached field. On a table built by the constructor taking another table, this
        ''' is Nothing until InitVars has run, and each typed row property goes through these
        ''' accessors on every cell access.
        ''' </summary>
        ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        ReadOnly Property ChiavePadreDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property
        ReadOnly Property ChiavePadreCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property
        ReadOnly Property ChiaveCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        ReadOnly Property Calc_RTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_RT
            End Get
        End Property
        ReadOnly Property DenomNaveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDenomNave
            End Get
        End Property
        ReadOnly Property NumRegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumReg
            End Get
        End Property
        ReadOnly Property CodComIscrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComIscr
            End Get
        End Property
        ReadOnly Property ComIscrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComIscr
            End Get
        End Property
        ReadOnly Property CapIscrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapIscr
            End Get
        End Property
        ReadOnly Property NumIMOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumIMO
            End Get
        End Property
        ReadOnly Property CodEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodEst
            End Get
        End Property
        ReadOnly Property DesEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDesEst
            End Get
        End Property
        ReadOnly Property CategTipoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCategTipo
            End Get
        End Property
        ReadOnly Property NominativoIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNominativoInt
            End Get
        End Property
        ReadOnly Property NumCadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumCad
            End Get
        End Property
        ReadOnly Property GGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcGG
            End Get
        End Property
        ReadOnly Property CodFisFondoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisFondo
            End Get
        End Property
        ReadOnly Property ImpAnnuoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpAnnuo
            End Get
        End Property
        ReadOnly Property CodiceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodice
            End Get
        End Property
        ReadOnly Property CodFisAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisA
            End Get
        End Property
        ReadOnly Property StazzaLordaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStazzaLorda
            End Get
        End Property
        ReadOnly Property StazzaNettaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStazzaNetta
            End Get
        End Property
        ReadOnly Property ReddGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddG
            End Get
        End Property
        ReadOnly Property NumGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumG
            End Get
        End Property
        ReadOnly Property RedditoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddito
            End Get
        End Property
        ReadOnly Property OpStraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOpStra
            End Get
        End Property
        ReadOnly Property CodFisBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisB
            End Get
        End Property
        ReadOnly Property NaveUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNaveUE
            End Get
        End Property
        ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        ReadOnly Property Sys_NumDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count includes rows marked Deleted that have not yet been accepted, so it can
        ''' exceed the number of live rows.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Indexes Rows directly. An index outside 0 to Count-1 raises IndexOutOfRangeException,
        ''' and rows marked Deleted are returned as well.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_112Row
            Get
                Return CType(Me.Rows(index), _750_112Row)
            End Get
        End Property
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' DataTable.Clone copies the columns and constraints but no rows. InitVars then
            ' rebinds the column fields to the clone's own columns, so typed properties on the
            ' clone's rows read the clone.
            Dim cln As _750_112DataTable = CType(MyBase.Clone, _750_112DataTable)
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' The row stays detached until Add_750_112Row. Bridator Sys_Identity is already assigned, so
        ''' discarding the row leaves a gap in the numbering.
        ''' </summary>
        Public Function New_750_112Row() As _750_112Row
            ' NewRow goes through NewRowFromBuilder below, which is why the cast to _750_112Row
            ' holds.
            Return CType(Me.NewRow, _750_112Row)
        End Function

        Public Sub Remove_750_112Row(ByVal row As _750_112Row)
            ' Rows.Remove drops the row outright instead of marking it Deleted, so no pending
            ' deletion remains for later change tracking to see. row.Delete is the call that
            ' records one.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_112Row(ByVal row As _750_112Row)
            ' Constraint checks happen here. A duplicate five-column key raises
            ' ConstraintException, and a missing Sys_NumDic raises NoNullAllowedException while
            ' constraints are enforced. A row that belongs to another table raises
            ' ArgumentException.
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Yields the rows as Object, including rows marked Deleted. A For Each over the table
        ''' needs a _750_112Row loop variable to get typed access.
        ''' </summary>
        Public Overloads Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' DataTable calls this for each row it creates, whether from NewRow or while loading
            ' data, so the rows it creates are _750_112Row.
            Return New _750_112Row(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells DataTable which row type to use when it builds arrays of rows for this table.
            Return GetType(ds750_112._750_112Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadreDic As System.String, ByVal ChiavePadreCustom As System.String, ByVal ChiaveCustom As System.String, ByVal Sys_NumArc As System.String, ByVal Sys_Identity As System.Int32) As _750_112Row
            ' The values must be in the same order as the key columns listed at the end of
            ' InitClass. Rows.Find returns Nothing when no row matches, and raises
            ' MissingPrimaryKeyException if the table has no primary key, as with a table rebuilt
            ' from a schema that defined none. For example, FindByKey("A", "B", "C", "D", 2)
            ' returns the row that has those four strings and Sys_Identity 2.
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_112Row)
        End Function

    End Class
    <Global.System.Diagnostics.DebuggerStepThrough()> Public Class _750_112Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Set once in the constructor; each property reaches its column through this field.
        ''' </summary>
        Private dt750_112 As _750_112DataTable
        ''' <summary>
        ''' Called from the table's NewRowFromBuilder; the builder ties the row to the table that
        ''' creates it.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Cached once. A DataRow keeps the same Table for bridator whole life.
            Me.dt750_112 = CType(Me.Table, _750_112DataTable)
        End Sub

        ''' <summary>
        ''' Getter pattern repeated by each property below: the cell is read into v, the base-class
        ''' helper produces the returned value from v and the column name, and v is assigned back to
        ''' the cell. Because of that write-back, a read also goes through cell assignment and
        ''' raises the table's column-change events. Reading a row marked Deleted fails at the first
        ''' step with DeletedRowInaccessibleException.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Dim v = Me(Me.dt750_112.FLAGColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.FLAGColumn.ColumnName)
                Me(Me.dt750_112.FLAGColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                ' Setter pattern repeated below: the current cell value is loaded into v, SetField
                ' is given v, the new Value and the column name, and v is then assigned to the
                ' cell. That assignment enforces the MaxLength from InitClass, which is 1 for
                ' FLAG.
                Dim v = Me(Me.dt750_112.FLAGColumn)
                SetField(Of String)(v, Value, Me.dt750_112.FLAGColumn.ColumnName)
                Me(Me.dt750_112.FLAGColumn) = v
            End Set
        End Property
        Public Property DatVar() As String
            Get
                Dim v = Me(Me.dt750_112.DatVarColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.DatVarColumn.ColumnName)
                Me(Me.dt750_112.DatVarColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.DatVarColumn)
                SetField(Of String)(v, Value, Me.dt750_112.DatVarColumn.ColumnName)
                Me(Me.dt750_112.DatVarColumn) = v
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Dim v = Me(Me.dt750_112.OraVarColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.OraVarColumn.ColumnName)
                Me(Me.dt750_112.OraVarColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.OraVarColumn)
                SetField(Of String)(v, Value, Me.dt750_112.OraVarColumn.ColumnName)
                Me(Me.dt750_112.OraVarColumn) = v
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Dim v = Me(Me.dt750_112.FlagEditColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.FlagEditColumn.ColumnName)
                Me(Me.dt750_112.FlagEditColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.FlagEditColumn)
                SetField(Of String)(v, Value, Me.dt750_112.FlagEditColumn.ColumnName)
                Me(Me.dt750_112.FlagEditColumn) = v
            End Set
        End Property
        Public Property ChiavePadreDic() As String
            Get
                Dim v = Me(Me.dt750_112.ChiavePadreDicColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.ChiavePadreDicColumn.ColumnName)
                Me(Me.dt750_112.ChiavePadreDicColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.ChiavePadreDicColumn)
                ' For a row already in the table, changing a key column outside BeginEdit is
                ' checked against the unique key at assignment, so a value that duplicates another
                ' row's five-column key raises ConstraintException here.
                SetField(Of String)(v, Value, Me.dt750_112.ChiavePadreDicColumn.ColumnName)
                Me(Me.dt750_112.ChiavePadreDicColumn) = v
            End Set
        End Property
        Public Property ChiavePadreCustom() As String
            Get
                Dim v = Me(Me.dt750_112.ChiavePadreCustomColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.ChiavePadreCustomColumn.ColumnName)
                Me(Me.dt750_112.ChiavePadreCustomColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.ChiavePadreCustomColumn)
                SetField(Of String)(v, Value, Me.dt750_112.ChiavePadreCustomColumn.ColumnName)
                Me(Me.dt750_112.ChiavePadreCustomColumn) = v
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Dim v = Me(Me.dt750_112.ChiaveCustomColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.ChiaveCustomColumn.ColumnName)
                Me(Me.dt750_112.ChiaveCustomColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.ChiaveCustomColumn)
                SetField(Of String)(v, Value, Me.dt750_112.ChiaveCustomColumn.ColumnName)
                Me(Me.dt750_112.ChiaveCustomColumn) = v
            End Set
        End Property
        ''' <summary>
        ''' Int16 read through GetFieldShort; the column has no default, so a row whose cell was
        ''' never set gives the helper DBNull.
        ''' </summary>
        Public Property Calc_RT() As Int16
            Get
                Dim v = Me(Me.dt750_112.Calc_RTColumn)
                Dim f As Int16 = GetFieldShort(Of Object)(v, Me.dt750_112.Calc_RTColumn.ColumnName)
                Me(Me.dt750_112.Calc_RTColumn) = v
                Return f
            End Get
            Set(ByVal Value As Int16)
                ' The check is a substring test on the pipe-joined list. It holds only while every
                ' allowed value is a single digit; a list such as "1|12" would also accept 2. A
                ' rejected value only shows a message box: no exception is raised and the cell
                ' keeps bridator previous value.
                If ("0|1".Contains(Value.ToString())) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_RT della tabella 750_112", Value.ToString))
                Else

                    Dim v = Me(Me.dt750_112.Calc_RTColumn)
                    SetField(Of Int16)(v, Value, Me.dt750_112.Calc_RTColumn.ColumnName)
                    Me(Me.dt750_112.Calc_RTColumn) = v
                End If
            End Set
        End Property
        ''' <summary>
        ''' Assigning a string longer than the column's MaxLength of 60 raises ArgumentException at
        ''' the cell assignment.
        ''' </summary>
        Public Property DenomNave() As String
            Get
                Dim v = Me(Me.dt750_112.DenomNaveColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.DenomNaveColumn.ColumnName)
                Me(Me.dt750_112.DenomNaveColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.DenomNaveColumn)
                SetField(Of String)(v, Value, Me.dt750_112.DenomNaveColumn.ColumnName)
                Me(Me.dt750_112.DenomNaveColumn) = v
            End Set
        End Property
        Public Property NumReg() As String
            Get
                Dim v = Me(Me.dt750_112.NumRegColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.NumRegColumn.ColumnName)
                Me(Me.dt750_112.NumRegColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.NumRegColumn)
                SetField(Of String)(v, Value, Me.dt750_112.NumRegColumn.ColumnName)
                Me(Me.dt750_112.NumRegColumn) = v
            End Set
        End Property
        Public Property CodComIscr() As String
            Get
                Dim v = Me(Me.dt750_112.CodComIscrColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.CodComIscrColumn.ColumnName)
                Me(Me.dt750_112.CodComIscrColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.CodComIscrColumn)
                SetField(Of String)(v, Value, Me.dt750_112.CodComIscrColumn.ColumnName)
                Me(Me.dt750_112.CodComIscrColumn) = v
            End Set
        End Property
        Public Property ComIscr() As String
            Get
                Dim v = Me(Me.dt750_112.ComIscrColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.ComIscrColumn.ColumnName)
                Me(Me.dt750_112.ComIscrColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.ComIscrColumn)
                SetField(Of String)(v, Value, Me.dt750_112.ComIscrColumn.ColumnName)
                Me(Me.dt750_112.ComIscrColumn) = v
            End Set
        End Property
        Public Property CapIscr() As String
            Get
                Dim v = Me(Me.dt750_112.CapIscrColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.CapIscrColumn.ColumnName)
                Me(Me.dt750_112.CapIscrColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.CapIscrColumn)
                SetField(Of String)(v, Value, Me.dt750_112.CapIscrColumn.ColumnName)
                Me(Me.dt750_112.CapIscrColumn) = v
            End Set
        End Property
        ''' <summary>
        ''' The column accepts at most 7 characters; longer values fail at the cell assignment.
        ''' </summary>
        Public Property NumIMO() As String
            Get
                Dim v = Me(Me.dt750_112.NumIMOColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.NumIMOColumn.ColumnName)
                Me(Me.dt750_112.NumIMOColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.NumIMOColumn)
                SetField(Of String)(v, Value, Me.dt750_112.NumIMOColumn.ColumnName)
                Me(Me.dt750_112.NumIMOColumn) = v
            End Set
        End Property
        Public Property CodEst() As String
            Get
                Dim v = Me(Me.dt750_112.CodEstColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.CodEstColumn.ColumnName)
                Me(Me.dt750_112.CodEstColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.CodEstColumn)
                SetField(Of String)(v, Value, Me.dt750_112.CodEstColumn.ColumnName)
                Me(Me.dt750_112.CodEstColumn) = v
            End Set
        End Property
        Public Property DesEst() As String
            Get
                Dim v = Me(Me.dt750_112.DesEstColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.DesEstColumn.ColumnName)
                Me(Me.dt750_112.DesEstColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.DesEstColumn)
                SetField(Of String)(v, Value, Me.dt750_112.DesEstColumn.ColumnName)
                Me(Me.dt750_112.DesEstColumn) = v
            End Set
        End Property
        Public Property CategTipo() As String
            Get
                Dim v = Me(Me.dt750_112.CategTipoColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.CategTipoColumn.ColumnName)
                Me(Me.dt750_112.CategTipoColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.CategTipoColumn)
                SetField(Of String)(v, Value, Me.dt750_112.CategTipoColumn.ColumnName)
                Me(Me.dt750_112.CategTipoColumn) = v
            End Set
        End Property
        Public Property NominativoInt() As String
            Get
                Dim v = Me(Me.dt750_112.NominativoIntColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.NominativoIntColumn.ColumnName)
                Me(Me.dt750_112.NominativoIntColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.NominativoIntColumn)
                SetField(Of String)(v, Value, Me.dt750_112.NominativoIntColumn.ColumnName)
                Me(Me.dt750_112.NominativoIntColumn) = v
            End Set
        End Property
        Public Property NumCad() As Int16
            Get
                Dim v = Me(Me.dt750_112.NumCadColumn)
                Dim f As Int16 = GetFieldShort(Of Object)(v, Me.dt750_112.NumCadColumn.ColumnName)
                Me(Me.dt750_112.NumCadColumn) = v
                Return f
            End Get
            Set(ByVal Value As Int16)
                Dim v = Me(Me.dt750_112.NumCadColumn)
                SetField(Of Int16)(v, Value, Me.dt750_112.NumCadColumn.ColumnName)
                Me(Me.dt750_112.NumCadColumn) = v
            End Set
        End Property
        Public Property GG() As Int16
            Get
                Dim v = Me(Me.dt750_112.GGColumn)
                Dim f As Int16 = GetFieldShort(Of Object)(v, Me.dt750_112.GGColumn.ColumnName)
                Me(Me.dt750_112.GGColumn) = v
                Return f
            End Get
            Set(ByVal Value As Int16)
                Dim v = Me(Me.dt750_112.GGColumn)
                SetField(Of Int16)(v, Value, Me.dt750_112.GGColumn.ColumnName)
                Me(Me.dt750_112.GGColumn) = v
            End Set
        End Property
        ''' <summary>
        ''' CodFisFondo and CodFisB accept 11 characters, while CodFisA accepts 16. The limits come
        ''' from InitClass, so a change in length has to be made there.
        ''' </summary>
        Public Property CodFisFondo() As String
            Get
                Dim v = Me(Me.dt750_112.CodFisFondoColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.CodFisFondoColumn.ColumnName)
                Me(Me.dt750_112.CodFisFondoColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.CodFisFondoColumn)
                SetField(Of String)(v, Value, Me.dt750_112.CodFisFondoColumn.ColumnName)
                Me(Me.dt750_112.CodFisFondoColumn) = v
            End Set
        End Property
        Public Property ImpAnnuo() As Int64
            Get
                Dim v = Me(Me.dt750_112.ImpAnnuoColumn)
                ' The plain form always passes False as the last argument of GetFieldlong. The
                ' overload below passes the caller's bolNegative and is otherwise the same read.
                Dim f As Int64 = GetFieldlong(Of Object)(v, Me.dt750_112.ImpAnnuoColumn.ColumnName, False)
                Me(Me.dt750_112.ImpAnnuoColumn) = v
                Return f
            End Get
            Set(ByVal Value As Int64)
                Dim v = Me(Me.dt750_112.ImpAnnuoColumn)
                SetField(Of Int64)(v, Value, Me.dt750_112.ImpAnnuoColumn.ColumnName)
                Me(Me.dt750_112.ImpAnnuoColumn) = v
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that differs from the plain ImpAnnuo getter only in the flag handed
        ''' to GetFieldlong. There is no setter for this form.
        ''' </summary>
        Public ReadOnly Property ImpAnnuo(ByVal bolNegative As Boolean) As Int64
            Get
                Dim v = Me(Me.dt750_112.ImpAnnuoColumn)
                Dim f As Int64 = GetFieldlong(Of Object)(v, Me.dt750_112.ImpAnnuoColumn.ColumnName, bolNegative)
                Me(Me.dt750_112.ImpAnnuoColumn) = v
                Return f
            End Get
        End Property
        Public Property Codice() As Int16
            Get
                Dim v = Me(Me.dt750_112.CodiceColumn)
                Dim f As Int16 = GetFieldShort(Of Object)(v, Me.dt750_112.CodiceColumn.ColumnName)
                Me(Me.dt750_112.CodiceColumn) = v
                Return f
            End Get
            Set(ByVal Value As Int16)
                ' Same substring test as Calc_RT. With "0|1|2", only 0, 1 and 2 pass: 12 is
                ' rejected because "12" does not occur in the list, and -1 is rejected because
                ' "-1" does not occur.
                If ("0|1|2".Contains(Value.ToString())) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Codice della tabella 750_112", Value.ToString))
                Else

                    Dim v = Me(Me.dt750_112.CodiceColumn)
                    SetField(Of Int16)(v, Value, Me.dt750_112.CodiceColumn.ColumnName)
                    Me(Me.dt750_112.CodiceColumn) = v
                End If
            End Set
        End Property
        Public Property CodFisA() As String
            Get
                Dim v = Me(Me.dt750_112.CodFisAColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.CodFisAColumn.ColumnName)
                Me(Me.dt750_112.CodFisAColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.CodFisAColumn)
                SetField(Of String)(v, Value, Me.dt750_112.CodFisAColumn.ColumnName)
                Me(Me.dt750_112.CodFisAColumn) = v
            End Set
        End Property
        Public Property StazzaLorda() As Decimal
            Get
                Dim v = Me(Me.dt750_112.StazzaLordaColumn)
                ' Decimal read through GetFieldDec with False as the flag, matching the read-only
                ' overload below, which lets the caller choose the flag.
                Dim f As Decimal = GetFieldDec(Of Object)(v, Me.dt750_112.StazzaLordaColumn.ColumnName, False)
                Me(Me.dt750_112.StazzaLordaColumn) = v
                Return f
            End Get
            Set(ByVal Value As Decimal)
                Dim v = Me(Me.dt750_112.StazzaLordaColumn)
                SetField(Of Decimal)(v, Value, Me.dt750_112.StazzaLordaColumn.ColumnName)
                Me(Me.dt750_112.StazzaLordaColumn) = v
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload of StazzaLorda that forwards bolNegative to GetFieldDec; writes go
        ''' through the plain property.
        ''' </summary>
        Public ReadOnly Property StazzaLorda(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim v = Me(Me.dt750_112.StazzaLordaColumn)
                Dim f As Decimal = GetFieldDec(Of Object)(v, Me.dt750_112.StazzaLordaColumn.ColumnName, bolNegative)
                Me(Me.dt750_112.StazzaLordaColumn) = v
                Return f
            End Get
        End Property
        Public Property StazzaNetta() As Decimal
            Get
                Dim v = Me(Me.dt750_112.StazzaNettaColumn)
                Dim f As Decimal = GetFieldDec(Of Object)(v, Me.dt750_112.StazzaNettaColumn.ColumnName, False)
                Me(Me.dt750_112.StazzaNettaColumn) = v
                Return f
            End Get
            Set(ByVal Value As Decimal)
                Dim v = Me(Me.dt750_112.StazzaNettaColumn)
                SetField(Of Decimal)(v, Value, Me.dt750_112.StazzaNettaColumn.ColumnName)
                Me(Me.dt750_112.StazzaNettaColumn) = v
            End Set
        End Property
        ''' <summary>
        ''' Same read as StazzaNetta with the caller's flag forwarded to GetFieldDec; there is no
        ''' setter for this form.
        ''' </summary>
        Public ReadOnly Property StazzaNetta(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim v = Me(Me.dt750_112.StazzaNettaColumn)
                Dim f As Decimal = GetFieldDec(Of Object)(v, Me.dt750_112.StazzaNettaColumn.ColumnName, bolNegative)
                Me(Me.dt750_112.StazzaNettaColumn) = v
                Return f
            End Get
        End Property
        Public Property ReddG() As Int64
            Get
                Dim v = Me(Me.dt750_112.ReddGColumn)
                Dim f As Int64 = GetFieldlong(Of Object)(v, Me.dt750_112.ReddGColumn.ColumnName, False)
                Me(Me.dt750_112.ReddGColumn) = v
                Return f
            End Get
            Set(ByVal Value As Int64)
                Dim v = Me(Me.dt750_112.ReddGColumn)
                SetField(Of Int64)(v, Value, Me.dt750_112.ReddGColumn.ColumnName)
                Me(Me.dt750_112.ReddGColumn) = v
            End Set
        End Property
        ''' <summary>
        ''' Same as the plain ReddG getter except that bolNegative reaches GetFieldlong instead of
        ''' False.
        ''' </summary>
        Public ReadOnly Property ReddG(ByVal bolNegative As Boolean) As Int64
            Get
                Dim v = Me(Me.dt750_112.ReddGColumn)
                Dim f As Int64 = GetFieldlong(Of Object)(v, Me.dt750_112.ReddGColumn.ColumnName, bolNegative)
                Me(Me.dt750_112.ReddGColumn) = v
                Return f
            End Get
        End Property
        Public Property NumG() As Int16
            Get
                Dim v = Me(Me.dt750_112.NumGColumn)
                Dim f As Int16 = GetFieldShort(Of Object)(v, Me.dt750_112.NumGColumn.ColumnName)
                Me(Me.dt750_112.NumGColumn) = v
                Return f
            End Get
            Set(ByVal Value As Int16)
                Dim v = Me(Me.dt750_112.NumGColumn)
                SetField(Of Int16)(v, Value, Me.dt750_112.NumGColumn.ColumnName)
                Me(Me.dt750_112.NumGColumn) = v
            End Set
        End Property
        Public Property Reddito() As Int64
            Get
                Dim v = Me(Me.dt750_112.RedditoColumn)
                Dim f As Int64 = GetFieldlong(Of Object)(v, Me.dt750_112.RedditoColumn.ColumnName, False)
                Me(Me.dt750_112.RedditoColumn) = v
                Return f
            End Get
            Set(ByVal Value As Int64)
                Dim v = Me(Me.dt750_112.RedditoColumn)
                SetField(Of Int64)(v, Value, Me.dt750_112.RedditoColumn.ColumnName)
                Me(Me.dt750_112.RedditoColumn) = v
            End Set
        End Property
        ''' <summary>
        ''' Same as the plain Reddito getter except that bolNegative reaches GetFieldlong instead of
        ''' False.
        ''' </summary>
        Public ReadOnly Property Reddito(ByVal bolNegative As Boolean) As Int64
            Get
                Dim v = Me(Me.dt750_112.RedditoColumn)
                Dim f As Int64 = GetFieldlong(Of Object)(v, Me.dt750_112.RedditoColumn.ColumnName, bolNegative)
                Me(Me.dt750_112.RedditoColumn) = v
                Return f
            End Get
        End Property
        Public Property OpStra() As Int16
            Get
                Dim v = Me(Me.dt750_112.OpStraColumn)
                Dim f As Int16 = GetFieldShort(Of Object)(v, Me.dt750_112.OpStraColumn.ColumnName)
                Me(Me.dt750_112.OpStraColumn) = v
                Return f
            End Get
            Set(ByVal Value As Int16)
                ' With "0|1|2|3", the accepted values are 0 to 3; 23 is rejected because the list
                ' contains "2|3", not "23".
                If ("0|1|2|3".Contains(Value.ToString())) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna OpStra della tabella 750_112", Value.ToString))
                Else

                    Dim v = Me(Me.dt750_112.OpStraColumn)
                    SetField(Of Int16)(v, Value, Me.dt750_112.OpStraColumn.ColumnName)
                    Me(Me.dt750_112.OpStraColumn) = v
                End If
            End Set
        End Property
        Public Property CodFisB() As String
            Get
                Dim v = Me(Me.dt750_112.CodFisBColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.CodFisBColumn.ColumnName)
                Me(Me.dt750_112.CodFisBColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.CodFisBColumn)
                SetField(Of String)(v, Value, Me.dt750_112.CodFisBColumn.ColumnName)
                Me(Me.dt750_112.CodFisBColumn) = v
            End Set
        End Property
        Public Property NaveUE() As String
            Get
                Dim v = Me(Me.dt750_112.NaveUEColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.NaveUEColumn.ColumnName)
                Me(Me.dt750_112.NaveUEColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.NaveUEColumn)
                SetField(Of String)(v, Value, Me.dt750_112.NaveUEColumn.ColumnName)
                Me(Me.dt750_112.NaveUEColumn) = v
            End Set
        End Property
        ''' <summary>
        ''' Key column limited to 3 characters. Changing it on an attached row is checked against
        ''' the unique key like the other key columns.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Dim v = Me(Me.dt750_112.Sys_NumArcColumn)
                Dim f As String = GetFieldString(Of Object)(v, Me.dt750_112.Sys_NumArcColumn.ColumnName)
                Me(Me.dt750_112.Sys_NumArcColumn) = v
                Return f
            End Get
            Set(ByVal Value As String)
                Dim v = Me(Me.dt750_112.Sys_NumArcColumn)
                SetField(Of String)(v, Value, Me.dt750_112.Sys_NumArcColumn.ColumnName)
                Me(Me.dt750_112.Sys_NumArcColumn) = v
            End Set
        End Property
        Public Property Sys_Identity() As Int32
            Get
                ' The value is assigned by auto-increment at NewRow, so it is already set on a
                ' detached row.
                Dim v = Me(Me.dt750_112.Sys_IdentityColumn)
                Dim f As Int32 = GetFieldInt(Of Object)(v, Me.dt750_112.Sys_IdentityColumn.ColumnName)
                Me(Me.dt750_112.Sys_IdentityColumn) = v
                Return f
            End Get
            Set(ByVal Value As Int32)
                ' Overwrites the number the auto-increment gave the row. Because the column is
                ' part of the key, the new value is what FindByKey must be given, and it must keep
                ' the five-column key unique.
                Dim v = Me(Me.dt750_112.Sys_IdentityColumn)
                SetField(Of Int32)(v, Value, Me.dt750_112.Sys_IdentityColumn.ColumnName)
                Me(Me.dt750_112.Sys_IdentityColumn) = v
            End Set
        End Property
        Public Property Sys_NumDic() As Int32
            Get
                Dim v = Me(Me.dt750_112.Sys_NumDicColumn)
                Dim f As Int32 = GetFieldInt(Of Object)(v, Me.dt750_112.Sys_NumDicColumn.ColumnName)
                Me(Me.dt750_112.Sys_NumDicColumn) = v
                Return f
            End Get
            Set(ByVal Value As Int32)
                ' This setter is the typed way to fill the non-nullable Sys_NumDic column, which
                ' the row needs before it can be added while constraints are enforced.
                Dim v = Me(Me.dt750_112.Sys_NumDicColumn)
                SetField(Of Int32)(v, Value, Me.dt750_112.Sys_NumDicColumn.ColumnName)
                Me(Me.dt750_112.Sys_NumDicColumn) = v
            End Set
        End Property
    End Class

End Class
