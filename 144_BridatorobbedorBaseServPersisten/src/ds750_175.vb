' Defines a typed DataSet that holds one table named "750_175", with typed table and row classes
' that expose each column as a DataColumn property and as a typed row property. A new instance
' builds the columns, length limits and a four-column primary key in code. A deserialized instance
' rebuilds its structure from the XmlSchema string stored in the SerializationInfo and then loads
' the stored data. Both the dataset and the table cache table and column references in fields, so
' InitVars must run whenever the table or its columns are replaced; this is why both Clone
' overrides call it. Rows are created only through the table's NewRowFromBuilder override, so
' every row can be cast to _750_175Row, and each row property passes the current cell value and
' the column name to the DataRowBase helpers.
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.IO
Imports Bridator.Framework.Base.Serv_DefBase


''' <summary>
''' The Serializable attribute is what lets the runtime use the protected constructor that takes
''' SerializationInfo. DebuggerStepThrough makes the debugger step over these members instead of
''' into them.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_175
    Inherits DataSetBase

    'Tabelle incluse nel ds
    Private dt750_175 As _750_175DataTable
    'Costruttore
    Public Sub New()
        ' The base constructor runs first so the Tables collection exists before InitClass adds
        ' the typed table to it.
        MyBase.New()
        ' InitClass sets dt750_175 itself while building the table, so this path needs no InitVars
        ' call.
        Call InitClass()
    End Sub

    'Serializzazione dati nel tipizzato
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        ' GetValue returns Nothing when the stored entry is null, and that picks the branch below.
        ' If the "XmlSchema" entry is missing altogether, GetValue throws SerializationException
        ' instead.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not strSchema Is Nothing Then
            Dim ds As New DataSet()
            ' Only the schema is read into this scratch DataSet. It supplies table structure and
            ' settings but no rows.
            ds.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
            ' The typed table is added before the merge even though it has no columns yet, because
            ' its table-taking constructor copies only the name. The merge then finds a table with
            ' a matching name and adds the missing columns to this typed instance, instead of
            ' creating a plain DataTable. If the schema has no "750_175" table, nothing is added
            ' here.
            If Not ds.Tables("750_175") Is Nothing Then Me.Tables.Add(New _750_175DataTable(ds.Tables("750_175")))
            ' The name and the constraint setting come from the stored schema rather than from
            ' InitClass defaults, so a deserialized copy keeps the settings of the instance that
            ' was serialized.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Passing preserveChanges False with MissingSchemaAction.Add adds every table and
            ' column in the schema that this dataset lacks, so on this path the column set comes
            ' entirely from the schema.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must follow the merge, because only now do the columns exist for it to look
            ' up by name and store in the fields the typed properties return.
            Call InitVars()
        Else
            ' No schema was stored, so the structure is built in code exactly as for a new
            ' instance.
            Call InitClass()
        End If
        ' GetSerializationData is the DataSet routine that reads the rest of the serialized
        ' content into the tables. It must come after either branch so the tables it fills already
        ' exist.
        Me.GetSerializationData(info, context)

    End Sub

    'Inizializzazione riferimenti tabella
    Friend Overloads Sub InitVars()
        ' The table is looked up by name. CType yields Nothing when no such table exists, and
        ' throws InvalidCastException if a table with that name exists but is not a
        ' _750_175DataTable.
        dt750_175 = CType(Me.Tables("750_175"), _750_175DataTable)
        ' When the schema carried no such table, the guard leaves dt750_175 as Nothing and the
        ' table's column fields unset, so the _750_175 property then returns Nothing.
        If Not dt750_175 Is Nothing Then dt750_175.InitVars()
    End Sub

    'Inizializzazione struttura
    Private Overloads Sub InitClass()
        ' The name is set here; the table's columns and key are built by the table's own InitClass
        ' during the constructor call below.
        Me.DataSetName = "ds750_175"
        ' With constraints enforced, key violations throw as soon as a row is added or bridator key
        ' changed, not later.
        Me.EnforceConstraints = True

        ' The table's parameterless constructor builds all 30 columns and the primary key
        ' constraint before the table joins this dataset.
        dt750_175 = New _750_175DataTable()
        Me.Tables.Add(dt750_175)
    End Sub

    ''' <summary>
    ''' Returning False tells designer serialization not to persist the Tables collection, because
    ''' the constructors recreate the table, either in code or from the stored schema.
    ''' </summary>
    Protected Overloads Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The dataset defines no relations, and returning False likewise keeps the Relations
    ''' collection out of designer serialization.
    ''' </summary>
    Protected Overloads Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    'Ritorna la tabella di riferimento di una collection
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        ' Scans the tables in order and returns the first one whose runtime type is exactly
        ' objtype. Because Is compares Type objects, a subclass of objtype does not match. If the
        ' matching table does not derive from DataTableBase, for example a plain DataTable added
        ' by a merge, the CType throws InvalidCastException.
        For Each dt As DataTable In Tables
            If dt.GetType() Is objtype Then Return CType(dt, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
        Next
        ' Nothing means no table has that exact type, which includes the case of an empty Tables
        ' collection.
        Return Nothing
    End Function


    ''' <summary>
    ''' Returns the cached field rather than looking the table up again. The value is valid only
    ''' after InitClass or InitVars has run, and it is Nothing if deserialization found no such
    ''' table.
    ''' </summary>
    Public ReadOnly Property [_750_175]() As _750_175DataTable
        Get
            Return dt750_175
        End Get
    End Property
    'Clone override
    Public Overrides Function Clone() As System.Data.DataSet
        ' DataSet.Clone returns a new instance of the same runtime type with the same structure
        ' and no rows, so this CType cannot fail.
        Dim ds As ds750_175 = CType(MyBase.Clone(), ds750_175)
        ' InitVars rebinds dt750_175 and bridator column fields to the clone's own table, so the typed
        ' accessors on the copy read the copy.
        ds.InitVars()
        Return ds
    End Function

#Region "Classes tabelle"

        ''' <summary>
        ''' Typed table for "750_175". A new table gets bridator columns from InitClass; a deserialized
        ''' one gets them from the merged schema, and InitVars then binds them.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> _
        Public Class _750_175DataTable
            Inherits DataTableBase
            Implements IEnumerable

            ''' <summary>
            ''' Cached column references. InitClass fills them for a new table, and InitVars fills
            ''' them for a deserialized or cloned table. Each stays Nothing until one of these runs,
            ''' and every typed row property dereferences them.
            ''' </summary>
            Private dcFLAG As DataColumn
            Private dcDatVar As DataColumn
            Private dcOraVar As DataColumn
            Private dcFlagEdit As DataColumn
            Private dcKeyDic As DataColumn
            Private dcKeyRagSoc As DataColumn
            Private dcKeyCodFis As DataColumn
            Private dcKeyCodAnag As DataColumn
            Private dcCompilata As DataColumn
            Private dcCompilata_IRAP As DataColumn
            Private dcChiusa As DataColumn
            Private dcStampata As DataColumn
            Private dcStampata_IRAP As DataColumn
            Private dcScaricata As DataColumn
            Private dcScaricata_IRAP As DataColumn
            Private dcInviata As DataColumn
            Private dcInviata_IRAP As DataColumn
            Private dcAccolta As DataColumn
            Private dcAccolta_IRAP As DataColumn
            Private dcScartata As DataColumn
            Private dcScartata_IRAP As DataColumn
            Private dcTipoDich As DataColumn
            Private dcTipoDich_IRAP As DataColumn
            Private dcControllata As DataColumn
            Private dcControllata_IRAP As DataColumn
            Private dcStatoMessaggiRedd As DataColumn
            Private dcStatoMessaggiIrap As DataColumn
            Private dcSys_Identity As DataColumn
            Private dcSys_ProcessId As DataColumn
            Private dcSys_UserNumber As DataColumn

            ''' <summary>
            ''' The columns are built before the base-class settings are assigned. The five
            ''' assignments that follow use the same fixed literals as the other constructor, so a
            ''' table built either way reports the same settings.
            ''' </summary>
            Friend Sub New()
                MyBase.New("750_175")
                Call InitClass()
                NomeDatabase = "TELROTRO-2024"
                YearForDbUnico = "2024"
                Schema = ""
                OrdineAggiornamento = 0
                ProgramNs = "obbedor"
            End Sub

            ''' <summary>
            ''' Only the name is taken from the argument; no columns, constraints or rows are
            ''' copied. The caller must supply the columns, which the dataset's deserialization path
            ''' does by merging, and must then call InitVars.
            ''' </summary>
            Friend Sub New(ByVal table As DataTable)
                MyBase.New(table.TableName)
                NomeDatabase = "TELROTRO-2024"
                YearForDbUnico = "2024"
                Schema = ""
                OrdineAggiornamento = 0
                ProgramNs = "obbedor"
            End Sub

            'Inizializzazione riferimenti colonne
            Friend Sub InitVars()
                ' Each column is found by name. DataColumnCollection returns Nothing for a name it
                ' does not hold, so a schema missing a column leaves that field Nothing, and the
                ' matching row property then throws when used. These names must stay identical to
                ' the ones in InitClass.
                dcFLAG = Columns("FLAG")
                dcDatVar = Columns("DatVar")
                dcOraVar = Columns("OraVar")
                dcFlagEdit = Columns("FlagEdit")
                dcKeyDic = Columns("KeyDic")
                dcKeyRagSoc = Columns("KeyRagSoc")
                dcKeyCodFis = Columns("KeyCodFis")
                dcKeyCodAnag = Columns("KeyCodAnag")
                dcCompilata = Columns("Compilata")
                dcCompilata_IRAP = Columns("Compilata_IRAP")
                dcChiusa = Columns("Chiusa")
                dcStampata = Columns("Stampata")
                dcStampata_IRAP = Columns("Stampata_IRAP")
                dcScaricata = Columns("Scaricata")
                dcScaricata_IRAP = Columns("Scaricata_IRAP")
                dcInviata = Columns("Inviata")
                dcInviata_IRAP = Columns("Inviata_IRAP")
                dcAccolta = Columns("Accolta")
                dcAccolta_IRAP = Columns("Accolta_IRAP")
                dcScartata = Columns("Scartata")
                dcScartata_IRAP = Columns("Scartata_IRAP")
                dcTipoDich = Columns("TipoDich")
                dcTipoDich_IRAP = Columns("TipoDich_IRAP")
                dcControllata = Columns("Controllata")
                dcControllata_IRAP = Columns("Controllata_IRAP")
                dcStatoMessaggiRedd = Columns("StatoMessaggiRedd")
                dcStatoMessaggiIrap = Columns("StatoMessaggiIrap")
                dcSys_Identity = Columns("Sys_Identity")
                dcSys_ProcessId = Columns("Sys_ProcessId")
                dcSys_UserNumber = Columns("Sys_UserNumber")

            End Sub

            'Inizializzazione struttura
            Private Sub InitClass()

                ' Every string column gets a MaxLength, and DataColumn rejects a longer string
                ' with an exception when it is assigned. Example: FLAG accepts a one-character
                ' value, but assigning a two-character value throws.
                dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
                dcFLAG.MaxLength = 1
                Columns.Add(dcFLAG)

                dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
                ' With a limit of 6, assigning a seven-character DatVar value throws. The limit
                ' counts characters and implies no particular format.
                dcDatVar.MaxLength = 6
                Columns.Add(dcDatVar)

                dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
                dcOraVar.MaxLength = 4
                Columns.Add(dcOraVar)

                dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
                dcFlagEdit.MaxLength = 1
                Columns.Add(dcFlagEdit)

                dcKeyDic = New DataColumn("KeyDic", GetType(String), Nothing, System.Data.MappingType.Element)
                dcKeyDic.MaxLength = 4
                ' The "PK" extended property is only stored in ExtendedProperties and creates no
                ' key or constraint. It is set on KeyDic, KeyRagSoc, KeyCodFis, KeyCodAnag,
                ' Accolta and Accolta_IRAP. The table's actual primary key, added at the end of
                ' this method, uses KeyDic, Accolta, Sys_ProcessId and Sys_UserNumber.
                dcKeyDic.ExtendedProperties.Add("PK", True)
                Columns.Add(dcKeyDic)

                dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType(String), Nothing, System.Data.MappingType.Element)
                dcKeyRagSoc.MaxLength = 40
                ' KeyRagSoc has the "PK" marker but is not in the real primary key, so it may be
                ' null and may repeat across rows.
                dcKeyRagSoc.ExtendedProperties.Add("PK", True)
                Columns.Add(dcKeyRagSoc)

                dcKeyCodFis = New DataColumn("KeyCodFis", GetType(String), Nothing, System.Data.MappingType.Element)
                dcKeyCodFis.MaxLength = 17
                dcKeyCodFis.ExtendedProperties.Add("PK", True)
                Columns.Add(dcKeyCodFis)

                dcKeyCodAnag = New DataColumn("KeyCodAnag", GetType(String), Nothing, System.Data.MappingType.Element)
                dcKeyCodAnag.MaxLength = 12
                dcKeyCodAnag.ExtendedProperties.Add("PK", True)
                Columns.Add(dcKeyCodAnag)

                dcCompilata = New DataColumn("Compilata", GetType(String), Nothing, System.Data.MappingType.Element)
                dcCompilata.MaxLength = 1
                Columns.Add(dcCompilata)

                dcCompilata_IRAP = New DataColumn("Compilata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
                dcCompilata_IRAP.MaxLength = 1
                Columns.Add(dcCompilata_IRAP)

                dcChiusa = New DataColumn("Chiusa", GetType(String), Nothing, System.Data.MappingType.Element)
                dcChiusa.MaxLength = 1
                Columns.Add(dcChiusa)

                dcStampata = New DataColumn("Stampata", GetType(String), Nothing, System.Data.MappingType.Element)
                dcStampata.MaxLength = 1
                Columns.Add(dcStampata)

                dcStampata_IRAP = New DataColumn("Stampata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
                dcStampata_IRAP.MaxLength = 1
                Columns.Add(dcStampata_IRAP)

                dcScaricata = New DataColumn("Scaricata", GetType(String), Nothing, System.Data.MappingType.Element)
                dcScaricata.MaxLength = 1
                Columns.Add(dcScaricata)

                dcScaricata_IRAP = New DataColumn("Scaricata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
                dcScaricata_IRAP.MaxLength = 1
                Columns.Add(dcScaricata_IRAP)

                dcInviata = New DataColumn("Inviata", GetType(String), Nothing, System.Data.MappingType.Element)
                dcInviata.MaxLength = 1
                Columns.Add(dcInviata)

                dcInviata_IRAP = New DataColumn("Inviata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
                dcInviata_IRAP.MaxLength = 1
                Columns.Add(dcInviata_IRAP)

                dcAccolta = New DataColumn("Accolta", GetType(String), Nothing, System.Data.MappingType.Element)
                dcAccolta.MaxLength = 1
                ' Accolta carries the marker and is also in the real primary key, so it becomes
                ' non-nullable once the constraint below is added.
                dcAccolta.ExtendedProperties.Add("PK", True)
                Columns.Add(dcAccolta)

                dcAccolta_IRAP = New DataColumn("Accolta_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
                dcAccolta_IRAP.MaxLength = 1
                ' Accolta_IRAP has the marker but is not part of the primary key, so DataTable
                ' enforces neither non-null nor uniqueness on it.
                dcAccolta_IRAP.ExtendedProperties.Add("PK", True)
                Columns.Add(dcAccolta_IRAP)

                dcScartata = New DataColumn("Scartata", GetType(String), Nothing, System.Data.MappingType.Element)
                dcScartata.MaxLength = 1
                Columns.Add(dcScartata)

                dcScartata_IRAP = New DataColumn("Scartata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
                dcScartata_IRAP.MaxLength = 1
                Columns.Add(dcScartata_IRAP)

                ' Short columns have no MaxLength, and their values are limited to the 16-bit
                ' range, -32768 to 32767.
                dcTipoDich = New DataColumn("TipoDich", GetType(Short), Nothing, System.Data.MappingType.Element)
                Columns.Add(dcTipoDich)

                dcTipoDich_IRAP = New DataColumn("TipoDich_IRAP", GetType(Short), Nothing, System.Data.MappingType.Element)
                Columns.Add(dcTipoDich_IRAP)

                dcControllata = New DataColumn("Controllata", GetType(String), Nothing, System.Data.MappingType.Element)
                dcControllata.MaxLength = 1
                Columns.Add(dcControllata)

                dcControllata_IRAP = New DataColumn("Controllata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
                dcControllata_IRAP.MaxLength = 1
                Columns.Add(dcControllata_IRAP)

                dcStatoMessaggiRedd = New DataColumn("StatoMessaggiRedd", GetType(Short), Nothing, System.Data.MappingType.Element)
                Columns.Add(dcStatoMessaggiRedd)

                dcStatoMessaggiIrap = New DataColumn("StatoMessaggiIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
                Columns.Add(dcStatoMessaggiIrap)

                ' With AutoIncrement, each row created by NewRow gets the next counter value,
                ' starting at 1 and rising by 1, so the first three new rows get 1, 2 and 3. The
                ' column rejects null but is not in the primary key and has no unique constraint.
                dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
                dcSys_Identity.AllowDBNull = False
                dcSys_Identity.AutoIncrement = True
                dcSys_Identity.AutoIncrementSeed = 1
                dcSys_Identity.AutoIncrementStep = 1
                Columns.Add(dcSys_Identity)

                ' Sys_ProcessId and Sys_UserNumber have no default and allow null until the
                ' primary key constraint below makes them non-nullable.
                dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(Integer), Nothing, System.Data.MappingType.Element)
                Columns.Add(dcSys_ProcessId)

                dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(Integer), Nothing, System.Data.MappingType.Element)
                Columns.Add(dcSys_UserNumber)

                ' Passing isPrimaryKey True makes these four columns the table's PrimaryKey. None
                ' of them may be null, the combination must be unique, and Rows.Find expects
                ' values in this order. Example: two rows with the same KeyDic and Accolta but a
                ' different Sys_UserNumber can coexist, while repeating all four values throws
                ' ConstraintException when the row is added. The constraint is added last so that
                ' it refers to columns the table already owns.
                Constraints.Add(New UniqueConstraint("Uqc750_175", New DataColumn() {dcKeyDic, dcAccolta, dcSys_ProcessId, dcSys_UserNumber}, True))
            End Sub

            ''' <summary>
            ''' Like every column accessor below, this one returns the cached field, so it returns
            ''' Nothing on a table whose column fields were never bound.
            ''' </summary>
            Public ReadOnly Property FLAGColumn() As DataColumn
                Get
                    Return dcFLAG
                End Get
            End Property

            Public ReadOnly Property DatVarColumn() As DataColumn
                Get
                    Return dcDatVar
                End Get
            End Property

            Public ReadOnly Property OraVarColumn() As DataColumn
                Get
                    Return dcOraVar
                End Get
            End Property

            Public ReadOnly Property FlagEditColumn() As DataColumn
                Get
                    Return dcFlagEdit
                End Get
            End Property

            Public ReadOnly Property KeyDicColumn() As DataColumn
                Get
                    Return dcKeyDic
                End Get
            End Property

            Public ReadOnly Property KeyRagSocColumn() As DataColumn
                Get
                    Return dcKeyRagSoc
                End Get
            End Property

            Public ReadOnly Property KeyCodFisColumn() As DataColumn
                Get
                    Return dcKeyCodFis
                End Get
            End Property

            Public ReadOnly Property KeyCodAnagColumn() As DataColumn
                Get
                    Return dcKeyCodAnag
                End Get
            End Property

            Public ReadOnly Property CompilataColumn() As DataColumn
                Get
                    Return dcCompilata
                End Get
            End Property

            Public ReadOnly Property Compilata_IRAPColumn() As DataColumn
                Get
                    Return dcCompilata_IRAP
                End Get
            End Property

            Public ReadOnly Property ChiusaColumn() As DataColumn
                Get
                    Return dcChiusa
                End Get
            End Property

            Public ReadOnly Property StampataColumn() As DataColumn
                Get
                    Return dcStampata
                End Get
            End Property

            Public ReadOnly Property Stampata_IRAPColumn() As DataColumn
                Get
                    Return dcStampata_IRAP
                End Get
            End Property

            Public ReadOnly Property ScaricataColumn() As DataColumn
                Get
                    Return dcScaricata
                End Get
            End Property

            Public ReadOnly Property Scaricata_IRAPColumn() As DataColumn
                Get
                    Return dcScaricata_IRAP
                End Get
            End Property

            Public ReadOnly Property InviataColumn() As DataColumn
                Get
                    Return dcInviata
                End Get
            End Property

            Public ReadOnly Property Inviata_IRAPColumn() As DataColumn
                Get
                    Return dcInviata_IRAP
                End Get
            End Property

            Public ReadOnly Property AccoltaColumn() As DataColumn
                Get
                    Return dcAccolta
                End Get
            End Property

            Public ReadOnly Property Accolta_IRAPColumn() As DataColumn
                Get
                    Return dcAccolta_IRAP
                End Get
            End Property

            Public ReadOnly Property ScartataColumn() As DataColumn
                Get
                    Return dcScartata
                End Get
            End Property

            Public ReadOnly Property Scartata_IRAPColumn() As DataColumn
                Get
                    Return dcScartata_IRAP
                End Get
            End Property

            Public ReadOnly Property TipoDichColumn() As DataColumn
                Get
                    Return dcTipoDich
                End Get
            End Property

            Public ReadOnly Property TipoDich_IRAPColumn() As DataColumn
                Get
                    Return dcTipoDich_IRAP
                End Get
            End Property

            Public ReadOnly Property ControllataColumn() As DataColumn
                Get
                    Return dcControllata
                End Get
            End Property

            Public ReadOnly Property Controllata_IRAPColumn() As DataColumn
                Get
                    Return dcControllata_IRAP
                End Get
            End Property

            Public ReadOnly Property StatoMessaggiReddColumn() As DataColumn
                Get
                    Return dcStatoMessaggiRedd
                End Get
            End Property

            Public ReadOnly Property StatoMessaggiIrapColumn() As DataColumn
                Get
                    Return dcStatoMessaggiIrap
                End Get
            End Property

            Public ReadOnly Property Sys_IdentityColumn() As DataColumn
                Get
                    Return dcSys_Identity
                End Get
            End Property

            Public ReadOnly Property Sys_ProcessIdColumn() As DataColumn
                Get
                    Return dcSys_ProcessId
                End Get
            End Property

            Public ReadOnly Property Sys_UserNumberColumn() As DataColumn
                Get
                    Return dcSys_UserNumber
                End Get
            End Property

            'Conteggio righe
            Public ReadOnly Property Count() As Integer
                Get
                    ' Rows.Count does not filter by RowState, so rows marked Deleted but not yet
                    ' accepted are counted too.
                    Return Rows.Count
                End Get
            End Property

            'Ritorna la riga posizionata all'indice i
            Default Public ReadOnly Property Item(ByVal index As Integer) As _750_175Row
                Get
                    ' The index is zero-based, and a value outside 0 to Count - 1 throws
                    ' IndexOutOfRangeException. The CType succeeds because NewRowFromBuilder makes
                    ' every row a _750_175Row. A Deleted row can be returned here, but reading its
                    ' fields then throws.
                    Return CType(Rows(index), _750_175Row)
                End Get
            End Property

            'Clone override
            Public Overrides Function Clone() As System.Data.DataTable
                ' DataTable.Clone copies the structure and constraints but no rows. InitVars then
                ' rebinds the column fields to the clone's own columns, so typed access on the
                ' copy never reaches the original's columns.
                Dim dt As _750_175DataTable = CType(MyBase.Clone(), _750_175DataTable)
                dt.InitVars()
                Return dt
            End Function

            'New row
            Public Function New_750_175Row() As _750_175Row
                ' NewRow builds a detached row through NewRowFromBuilder, already holding the
                ' column defaults and the next Sys_Identity value. The row belongs to no
                ' collection until Add_750_175Row is called.
                Return CType(NewRow(), _750_175Row)
            End Function

            'Remove row
            Public Sub Remove_750_175Row(ByVal row As _750_175Row)
                ' Rows.Remove takes the row out of the collection at once instead of marking it
                ' Deleted. The removal therefore does not show up in RowState or in GetChanges.
                Rows.Remove(row)
            End Sub

            'Add row
            Public Sub Add_750_175Row(ByVal row As _750_175Row)
                ' Throws if the row already belongs to a table, or if bridator key columns hold a null
                ' or repeat an existing key.
                Rows.Add(row)
            End Sub

            'Entry point per il ciclo For Each
            Public Overloads Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                ' Returns the Rows enumerator, so a For Each over the table yields _750_175Row
                ' objects typed as Object. Adding or removing rows during the loop invalidates the
                ' enumerator.
                Return Rows.GetEnumerator()
            End Function

            'Row factory
            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                ' DataTable calls this factory for every row it creates, including rows loaded by
                ' a merge or by deserialization. This is what makes the casts in Item,
                ' New_750_175Row and FindByKey valid.
                Return New _750_175Row(builder)
            End Function

            'Ritorna il tipo della riga
            Protected Overrides Function GetRowType() As System.Type
                ' Tells DataTable which row class to use when it builds row arrays, such as the
                ' arrays returned by Select.
                Return GetType(_750_175Row)
            End Function

            'Ricerca per chiave primaria
            Public Function FindByKey(ByVal KeyDic As String, ByVal Accolta As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_175Row
                ' Values must follow the primary key order: KeyDic, Accolta, Sys_ProcessId,
                ' Sys_UserNumber. The method returns Nothing when no row matches, and throws
                ' MissingPrimaryKeyException if the table has no primary key, as on a table built
                ' from a stored schema without one. Example: FindByKey("A", "S", 5, 2) matches
                ' only a row whose four key cells hold exactly those values.
                Return CType(Rows.Find(New Object() {KeyDic, Accolta, Sys_ProcessId, Sys_UserNumber}), _750_175Row)
            End Function
        End Class

        ''' <summary>
        ''' Typed row of _750_175DataTable. Each property reads and writes through the column
        ''' objects held by bridator table.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> _
        Public Class _750_175Row
            Inherits DataRowBase

            ''' <summary>
            ''' Typed reference to the owning table, set once in the constructor. Every property
            ''' reads its column object through it.
            ''' </summary>
            Private dt750_175 As _750_175DataTable

            Friend Sub New(ByVal rb As DataRowBuilder)
                MyBase.New(rb)
                ' The DataRowBuilder has already linked the row to its table, so the cast sees the
                ' table that created the row. Within this file, only NewRowFromBuilder calls this
                ' constructor.
                dt750_175 = CType(Table, _750_175DataTable)
            End Sub

            ''' <summary>
            ''' Each getter reads the current cell value with the DataRow indexer and passes it,
            ''' with the column name, to GetFieldString. Each setter passes the current value, the
            ''' new value and the name to SetField. Both helpers belong to DataRowBase, so their
            ''' handling of DBNull is decided there. If the column field was never bound, the
            ''' indexer throws before either helper runs.
            ''' </summary>
            Public Property FLAG() As String
                Get
                    Return GetFieldString(Me(dt750_175.FLAGColumn), dt750_175.FLAGColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.FLAGColumn), Value, dt750_175.FLAGColumn.ColumnName)
                End Set
            End Property

            Public Property DatVar() As String
                Get
                    Return GetFieldString(Me(dt750_175.DatVarColumn), dt750_175.DatVarColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.DatVarColumn), Value, dt750_175.DatVarColumn.ColumnName)
                End Set
            End Property

            Public Property OraVar() As String
                Get
                    Return GetFieldString(Me(dt750_175.OraVarColumn), dt750_175.OraVarColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.OraVarColumn), Value, dt750_175.OraVarColumn.ColumnName)
                End Set
            End Property

            Public Property FlagEdit() As String
                Get
                    Return GetFieldString(Me(dt750_175.FlagEditColumn), dt750_175.FlagEditColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.FlagEditColumn), Value, dt750_175.FlagEditColumn.ColumnName)
                End Set
            End Property

            ''' <summary>
            ''' KeyDic is a primary key column. Once the row is in the table, any write that reaches
            ''' the column and repeats another row's full key, or sets it to null, throws at once
            ''' because constraints are enforced.
            ''' </summary>
            Public Property KeyDic() As String
                Get
                    Return GetFieldString(Me(dt750_175.KeyDicColumn), dt750_175.KeyDicColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.KeyDicColumn), Value, dt750_175.KeyDicColumn.ColumnName)
                End Set
            End Property

            Public Property KeyRagSoc() As String
                Get
                    Return GetFieldString(Me(dt750_175.KeyRagSocColumn), dt750_175.KeyRagSocColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.KeyRagSocColumn), Value, dt750_175.KeyRagSocColumn.ColumnName)
                End Set
            End Property

            Public Property KeyCodFis() As String
                Get
                    Return GetFieldString(Me(dt750_175.KeyCodFisColumn), dt750_175.KeyCodFisColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.KeyCodFisColumn), Value, dt750_175.KeyCodFisColumn.ColumnName)
                End Set
            End Property

            Public Property KeyCodAnag() As String
                Get
                    Return GetFieldString(Me(dt750_175.KeyCodAnagColumn), dt750_175.KeyCodAnagColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.KeyCodAnagColumn), Value, dt750_175.KeyCodAnagColumn.ColumnName)
                End Set
            End Property

            Public Property Compilata() As String
                Get
                    Return GetFieldString(Me(dt750_175.CompilataColumn), dt750_175.CompilataColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.CompilataColumn), Value, dt750_175.CompilataColumn.ColumnName)
                End Set
            End Property

            Public Property Compilata_IRAP() As String
                Get
                    Return GetFieldString(Me(dt750_175.Compilata_IRAPColumn), dt750_175.Compilata_IRAPColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.Compilata_IRAPColumn), Value, dt750_175.Compilata_IRAPColumn.ColumnName)
                End Set
            End Property

            Public Property Chiusa() As String
                Get
                    Return GetFieldString(Me(dt750_175.ChiusaColumn), dt750_175.ChiusaColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.ChiusaColumn), Value, dt750_175.ChiusaColumn.ColumnName)
                End Set
            End Property

            Public Property Stampata() As String
                Get
                    Return GetFieldString(Me(dt750_175.StampataColumn), dt750_175.StampataColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.StampataColumn), Value, dt750_175.StampataColumn.ColumnName)
                End Set
            End Property

            Public Property Stampata_IRAP() As String
                Get
                    Return GetFieldString(Me(dt750_175.Stampata_IRAPColumn), dt750_175.Stampata_IRAPColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.Stampata_IRAPColumn), Value, dt750_175.Stampata_IRAPColumn.ColumnName)
                End Set
            End Property

            Public Property Scaricata() As String
                Get
                    Return GetFieldString(Me(dt750_175.ScaricataColumn), dt750_175.ScaricataColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.ScaricataColumn), Value, dt750_175.ScaricataColumn.ColumnName)
                End Set
            End Property

            Public Property Scaricata_IRAP() As String
                Get
                    Return GetFieldString(Me(dt750_175.Scaricata_IRAPColumn), dt750_175.Scaricata_IRAPColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.Scaricata_IRAPColumn), Value, dt750_175.Scaricata_IRAPColumn.ColumnName)
                End Set
            End Property

            Public Property Inviata() As String
                Get
                    Return GetFieldString(Me(dt750_175.InviataColumn), dt750_175.InviataColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.InviataColumn), Value, dt750_175.InviataColumn.ColumnName)
                End Set
            End Property

            Public Property Inviata_IRAP() As String
                Get
                    Return GetFieldString(Me(dt750_175.Inviata_IRAPColumn), dt750_175.Inviata_IRAPColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.Inviata_IRAPColumn), Value, dt750_175.Inviata_IRAPColumn.ColumnName)
                End Set
            End Property

            ''' <summary>
            ''' Accolta is limited to one character and is part of the primary key, so a write to it
            ''' is checked both for length and for a duplicate or null key.
            ''' </summary>
            Public Property Accolta() As String
                Get
                    Return GetFieldString(Me(dt750_175.AccoltaColumn), dt750_175.AccoltaColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.AccoltaColumn), Value, dt750_175.AccoltaColumn.ColumnName)
                End Set
            End Property

            Public Property Accolta_IRAP() As String
                Get
                    Return GetFieldString(Me(dt750_175.Accolta_IRAPColumn), dt750_175.Accolta_IRAPColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.Accolta_IRAPColumn), Value, dt750_175.Accolta_IRAPColumn.ColumnName)
                End Set
            End Property

            Public Property Scartata() As String
                Get
                    Return GetFieldString(Me(dt750_175.ScartataColumn), dt750_175.ScartataColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.ScartataColumn), Value, dt750_175.ScartataColumn.ColumnName)
                End Set
            End Property

            Public Property Scartata_IRAP() As String
                Get
                    Return GetFieldString(Me(dt750_175.Scartata_IRAPColumn), dt750_175.Scartata_IRAPColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.Scartata_IRAPColumn), Value, dt750_175.Scartata_IRAPColumn.ColumnName)
                End Set
            End Property

            ''' <summary>
            ''' The getter uses GetFieldShort to match the Short column type, and the setter passes
            ''' a Short, so no narrowing happens in this property.
            ''' </summary>
            Public Property TipoDich() As Short
                Get
                    Return GetFieldShort(Me(dt750_175.TipoDichColumn), dt750_175.TipoDichColumn.ColumnName)
                End Get
                Set(ByVal Value As Short)
                    SetField(Me(dt750_175.TipoDichColumn), Value, dt750_175.TipoDichColumn.ColumnName)
                End Set
            End Property

            Public Property TipoDich_IRAP() As Short
                Get
                    Return GetFieldShort(Me(dt750_175.TipoDich_IRAPColumn), dt750_175.TipoDich_IRAPColumn.ColumnName)
                End Get
                Set(ByVal Value As Short)
                    SetField(Me(dt750_175.TipoDich_IRAPColumn), Value, dt750_175.TipoDich_IRAPColumn.ColumnName)
                End Set
            End Property

            Public Property Controllata() As String
                Get
                    Return GetFieldString(Me(dt750_175.ControllataColumn), dt750_175.ControllataColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.ControllataColumn), Value, dt750_175.ControllataColumn.ColumnName)
                End Set
            End Property

            Public Property Controllata_IRAP() As String
                Get
                    Return GetFieldString(Me(dt750_175.Controllata_IRAPColumn), dt750_175.Controllata_IRAPColumn.ColumnName)
                End Get
                Set(ByVal Value As String)
                    SetField(Me(dt750_175.Controllata_IRAPColumn), Value, dt750_175.Controllata_IRAPColumn.ColumnName)
                End Set
            End Property

            Public Property StatoMessaggiRedd() As Short
                Get
                    Return GetFieldShort(Me(dt750_175.StatoMessaggiReddColumn), dt750_175.StatoMessaggiReddColumn.ColumnName)
                End Get
                Set(ByVal Value As Short)
                    SetField(Me(dt750_175.StatoMessaggiReddColumn), Value, dt750_175.StatoMessaggiReddColumn.ColumnName)
                End Set
            End Property

            Public Property StatoMessaggiIrap() As Short
                Get
                    Return GetFieldShort(Me(dt750_175.StatoMessaggiIrapColumn), dt750_175.StatoMessaggiIrapColumn.ColumnName)
                End Get
                Set(ByVal Value As Short)
                    SetField(Me(dt750_175.StatoMessaggiIrapColumn), Value, dt750_175.StatoMessaggiIrapColumn.ColumnName)
                End Set
            End Property

            ''' <summary>
            ''' Sys_Identity is normally filled by the auto-increment counter when the row is
            ''' created. A value written through this setter is not checked for uniqueness, because
            ''' the column has no unique constraint.
            ''' </summary>
            Public Property Sys_Identity() As Integer
                Get
                    Return GetFieldInt(Me(dt750_175.Sys_IdentityColumn), dt750_175.Sys_IdentityColumn.ColumnName)
                End Get
                Set(ByVal Value As Integer)
                    SetField(Me(dt750_175.Sys_IdentityColumn), Value, dt750_175.Sys_IdentityColumn.ColumnName)
                End Set
            End Property

            ''' <summary>
            ''' Sys_ProcessId and Sys_UserNumber complete the primary key, so FindByKey needs both
            ''' of them as well as KeyDic and Accolta.
            ''' </summary>
            Public Property Sys_ProcessId() As Integer
                Get
                    Return GetFieldInt(Me(dt750_175.Sys_ProcessIdColumn), dt750_175.Sys_ProcessIdColumn.ColumnName)
                End Get
                Set(ByVal Value As Integer)
                    SetField(Me(dt750_175.Sys_ProcessIdColumn), Value, dt750_175.Sys_ProcessIdColumn.ColumnName)
                End Set
            End Property

            ''' <summary>
            ''' Integer columns use GetFieldInt. Like every getter here, this one reads the row's
            ''' current version, so on a Deleted row the indexer throws
            ''' DeletedRowInaccessibleException before the helper runs.
            ''' </summary>
            Public Property Sys_UserNumber() As Integer
                Get
                    Return GetFieldInt(Me(dt750_175.Sys_UserNumberColumn), dt750_175.Sys_UserNumberColumn.ColumnName)
                End Get
                Set(ByVal Value As Integer)
                    SetField(Me(dt750_175.Sys_UserNumberColumn), Value, dt750_175.Sys_UserNumberColumn.ColumnName)
                End Set
            End Property

        End Class

#End Region
End Class
