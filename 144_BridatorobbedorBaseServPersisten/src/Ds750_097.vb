Imports Bridator.Framework.Base.Serv_DefBase
Imports System.IO

<Serializable(), System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_097
    Inherits DataSetBase
    Private dt750_097 As _750_097DataTable

    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. When the stream carries an "XmlSchema" entry, the tables
    ''' are rebuilt from that schema. Otherwise the default layout from InitClass is used. Row
    ''' data is read only at the end, once the structure exists.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
        ' A Nothing schema falls through to InitClass, so the set still exposes a typed
        ' "750_097" table.
        If Not (strSchema Is Nothing) Then
            Dim ds As New DataSet()
            ' ReadXmlSchema loads structure only, with no rows; the temporary set is used just
            ' to carry tables and settings into this instance.
            ds.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            ' The typed table is added before Merge on purpose. Merge then finds an existing
            ' table named "750_097" and fills bridator columns, instead of adding a plain DataTable
            ' that the cast in InitVars would reject.
            If (Not ds.Tables("750_097") Is Nothing) Then
                ' This table constructor does not call InitClass, so bridator columns come from the
                ' Merge below with MissingSchemaAction.Add.
                Me.Tables.Add(New _750_097DataTable(ds.Tables("750_097")))
            End If
            MyBase.DataSetName = ds.DataSetName
            ' Constraint enforcement is copied from the saved schema rather than forced to
            ' True as InitClass does.
            EnforceConstraints = ds.EnforceConstraints
            ' Passing False for preserveChanges lets incoming values overwrite current ones,
            ' although the schema-only source set carries no rows.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' The cached field must be rebound after Merge. If the schema had no "750_097"
            ' table, the field stays Nothing.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' This reads the serialized row data. It must come after the schema is rebuilt so the
        ' rows have columns to land in.
        GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        ' Lookup is by table name. A table with that name that is not the typed class makes
        ' CType throw, while a missing table yields Nothing.
        dt750_097 = CType(Tables("750_097"), _750_097DataTable)
        ' The guard keeps a set without the table usable; the _750_097 property then returns
        ' Nothing.
        If Not dt750_097 Is Nothing Then dt750_097.InitVars()
    End Sub

    ''' <summary>
    ''' Default layout for a freshly built set: one typed table with constraints enforced.
    ''' </summary>
    Private Sub InitClass()
        DataSetName = "ds750_097"
        EnforceConstraints = True
        dt750_097 = New _750_097DataTable()
        Tables.Add(dt750_097)
    End Sub

    ''' <summary>
    ''' The Tables collection is always built by InitClass or from the saved schema, so it is
    ''' not serialized as a property.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Returns the first table whose runtime type equals objtype exactly; a subclass or base
    ''' type does not match. Returns Nothing when none matches. A match whose type is not a
    ''' DataTableBase makes the final cast throw.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim dt As DataTable
        Dim it As System.Collections.IEnumerator = Tables.GetEnumerator
        While it.MoveNext()
            dt = CType(it.Current, DataTable)
            If Object.Equals(dt.GetType, objtype) Then
                Return CType(dt, DataTableBase)
            End If
        End While
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns Nothing when the set was deserialized from a schema without the "750_097" table.
    ''' </summary>
    Public ReadOnly Property _750_097() As _750_097DataTable
        Get
            Return dt750_097
        End Get
    End Property

    ''' <summary>
    ''' The base Clone rebuilds the table collection of the new instance, so without InitVars
    ''' the copy's field would point at a table it no longer holds.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_097 = CType(MyBase.Clone, ds750_097)
        cln.InitVars()
        Return cln
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_097DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Fresh table with the default columns. The persistence settings below are repeated in
        ''' the other constructor; both must stay in step so a deserialized table targets the
        ''' same database and year as a new one.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_097")
            InitClass()
            ' The database name and the year for the shared database are fixed per year. A
            ' yearly roll-over must change both here and in the other constructor.
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub


        ''' <summary>
        ''' Used when rebuilding from a saved schema. Only the table name is taken from the
        ''' source table, and no columns are created here. They are filled in by the caller.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub


    End Class

End Class
