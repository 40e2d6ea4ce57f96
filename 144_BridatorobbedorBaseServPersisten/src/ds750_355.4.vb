Partial Public Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

#Region " Column "

        ''' <summary>
        ''' Cod and Val columns come in pairs sharing a number, e.g. F55_VarDimCod58 with
        ''' F55_VarDimVal58. Each property returns this table instance's own dc field rather than
        ''' looking the column up by name.
        ''' </summary>
        Public ReadOnly Property F55_VarDimCod58Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod58
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal58Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal58
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod59Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod59
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal59Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal59
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod60Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod60
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal60Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal60
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod61Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod61
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal61Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal61
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod62Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod62
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal62Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal62
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod63Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod63
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal63Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal63
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod64Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod64
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal64Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal64
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod67Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod67
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal67Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal67
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod70Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod70
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal70Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal70
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod71Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod71
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal71Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal71
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod75Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod75
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal75Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal75
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod76Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod76
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal76Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal76
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod77Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod77
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal77Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal77
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod79Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod79
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal79Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal79
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod80Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod80
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal80Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal80
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod81Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod81
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal81Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal81
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod82Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod82
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal82Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal82
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod85Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod85
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal85Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal85
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod86Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod86
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal86Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal86
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod89Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod89
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal89Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal89
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod99Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod99
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal99Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal99
            End Get
        End Property

        Public ReadOnly Property F55_AltreVarDimTOTColumn() As System.Data.DataColumn
            Get
                Return dcF55_AltreVarDimTOT
            End Get
        End Property

        Public ReadOnly Property F56_VarDimTOTColumn() As System.Data.DataColumn
            Get
                Return dcF56_VarDimTOT
            End Get
        End Property

        Public ReadOnly Property F57_SommaAlgColumn() As System.Data.DataColumn
            Get
                Return dcF57_SommaAlg
            End Get
        End Property

        Public ReadOnly Property F58_ReddPart_c3Column() As System.Data.DataColumn
            Get
                Return dcF58_ReddPart_c3
            End Get
        End Property

        Public ReadOnly Property F58_ReddPart_TOTColumn() As System.Data.DataColumn
            Get
                Return dcF58_ReddPart_TOT
            End Get
        End Property

        Public ReadOnly Property F59_PerdPart_TOTColumn() As System.Data.DataColumn
            Get
                Return dcF59_PerdPart_TOT
            End Get
        End Property

        Public ReadOnly Property F60_PerditeNoCompColumn() As System.Data.DataColumn
            Get
                Return dcF60_PerditeNoComp
            End Get
        End Property

        Public ReadOnly Property F60_ReddLordo_c2Column() As System.Data.DataColumn
            Get
                Return dcF60_ReddLordo_c2
            End Get
        End Property

        Public ReadOnly Property F61_ErogLib_c2Column() As System.Data.DataColumn
            Get
                Return dcF61_ErogLib_c2
            End Get
        End Property

        Public ReadOnly Property F62_ProvEse_c2Column() As System.Data.DataColumn
            Get
                Return dcF62_ProvEse_c2
            End Get
        End Property

        Public ReadOnly Property F63_ReddPerd_EncSpPfColumn() As System.Data.DataColumn
            Get
                Return dcF63_ReddPerd_EncSpPf
            End Get
        End Property

        Public ReadOnly Property F64_PerdPeriodoSPColumn() As System.Data.DataColumn
            Get
                Return dcF64_PerdPeriodoSP
            End Get
        End Property

        Public ReadOnly Property F64_PerdTrasfLimColumn() As System.Data.DataColumn
            Get
                Return dcF64_PerdTrasfLim
            End Get
        End Property

        Public ReadOnly Property F64_PerdTrasfPienaColumn() As System.Data.DataColumn
            Get
                Return dcF64_PerdTrasfPiena
            End Get
        End Property

        Public ReadOnly Property F64_PerdTrasf_TOTColumn() As System.Data.DataColumn
            Get
                Return dcF64_PerdTrasf_TOT
            End Get
        End Property

        Public ReadOnly Property F65_ACE_SPColumn() As System.Data.DataColumn
            Get
                Return dcF65_ACE_SP
            End Get
        End Property

        Public ReadOnly Property F66_Reddito_ENC_PFColumn() As System.Data.DataColumn
            Get
                Return dcF66_Reddito_ENC_PF
            End Get
        End Property

        Public ReadOnly Property F130_Art167Column() As System.Data.DataColumn
            Get
                Return dcF130_Art167
            End Get
        End Property

        Public ReadOnly Property F130_CodIdEstColumn() As System.Data.DataColumn
            Get
                Return dcF130_CodIdEst
            End Get
        End Property

        Public ReadOnly Property F130_CodEstColumn() As System.Data.DataColumn
            Get
                Return dcF130_CodEst
            End Get
        End Property

        Public ReadOnly Property F130_Periodo5Column() As System.Data.DataColumn
            Get
                Return dcF130_Periodo5
            End Get
        End Property

        Public ReadOnly Property F130_Periodo4Column() As System.Data.DataColumn
            Get
                Return dcF130_Periodo4
            End Get
        End Property

        Public ReadOnly Property F130_Periodo3Column() As System.Data.DataColumn
            Get
                Return dcF130_Periodo3
            End Get
        End Property

        Public ReadOnly Property F130_Periodo2Column() As System.Data.DataColumn
            Get
                Return dcF130_Periodo2
            End Get
        End Property

        Public ReadOnly Property F130_Periodo1Column() As System.Data.DataColumn
            Get
                Return dcF130_Periodo1
            End Get
        End Property

        Public ReadOnly Property F130_PerdNettaColumn() As System.Data.DataColumn
            Get
                Return dcF130_PerdNetta
            End Get
        End Property

        Public ReadOnly Property F130_PerdNettaRicColumn() As System.Data.DataColumn
            Get
                Return dcF130_PerdNettaRic
            End Get
        End Property

        Public ReadOnly Property F130_ReddImpColumn() As System.Data.DataColumn
            Get
                Return dcF130_ReddImp
            End Get
        End Property

        Public ReadOnly Property F130_PerdNettaResColumn() As System.Data.DataColumn
            Get
                Return dcF130_PerdNettaRes
            End Get
        End Property

        Public ReadOnly Property F130_PerdNettaResTrColumn() As System.Data.DataColumn
            Get
                Return dcF130_PerdNettaResTr
            End Get
        End Property

        Public ReadOnly Property F130_CodFisColumn() As System.Data.DataColumn
            Get
                Return dcF130_CodFis
            End Get
        End Property

        ''' <summary>
        ''' The F31 Cod and Val columns pair up by number in the same way as the F55 ones above.
        ''' </summary>
        Public ReadOnly Property F31_VarAumCod41Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumCod41
            End Get
        End Property

        Public ReadOnly Property F31_VarAumVal41Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumVal41
            End Get
        End Property

        Public ReadOnly Property F31_VarAumCod51Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumCod51
            End Get
        End Property

        Public ReadOnly Property F31_VarAumVal51Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumVal51
            End Get
        End Property

        Public ReadOnly Property F31_VarAumCod70Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumCod70
            End Get
        End Property

        Public ReadOnly Property F31_VarAumVal70Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumVal70
            End Get
        End Property

        Public ReadOnly Property F31_VarAumCod71Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumCod71
            End Get
        End Property

        Public ReadOnly Property F31_VarAumVal71Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumVal71
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod51Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod51
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal51Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal51
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod91Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod91
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal91Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal91
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod92Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod92
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal92Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal92
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod93Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod93
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal93Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal93
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod94Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod94
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal94Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal94
            End Get
        End Property

        ''' <summary>
        ''' Not part of the key FindByKey uses; only Sys_ProcessId and Sys_UserNumber are.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        ''' <summary>
        ''' Fourth part of the key FindByKey searches on, passed as Integer.
        ''' </summary>
        Public ReadOnly Property Sys_ProcessIdColumn() As System.Data.DataColumn
            Get
                Return dcSys_ProcessId
            End Get
        End Property

        ''' <summary>
        ''' Fifth and last part of the key FindByKey searches on, passed as Integer.
        ''' </summary>
        Public ReadOnly Property Sys_UserNumberColumn() As System.Data.DataColumn
            Get
                Return dcSys_UserNumber
            End Get
        End Property

#End Region

#Region " Proprieta "

        ''' <summary>
        ''' Index runs from 0 over Rows, with deleted-but-not-accepted rows included. An index
        ''' outside 0 to Count-1 throws IndexOutOfRangeException. The DataRow is narrowed to
        ''' _750_355Row without an explicit cast.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_355Row
            Get
                Return Me.Rows(index)
            End Get
        End Property

        ''' <summary>
        ''' Same value as Rows.Count, so rows marked Deleted stay counted until AcceptChanges
        ''' removes them.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

#End Region

#Region " Methods pubbliche "

        Public Overrides Function Clone() As System.Data.DataTable
            ' MyBase.Clone copies the structure only, with no rows. The assignment to the typed
            ' variable assumes the base returns an instance of this same class; any other type
            ' makes the conversion throw InvalidCastException.
            Dim cloneTable As _750_355DataTable = MyBase.Clone
            ' InitVars runs on the copy, not on Me, because each table instance keeps bridator own dc
            ' fields behind the column properties and the row properties. It must run after the
            ' base copy exists and before the copy is returned.
            cloneTable.InitVars()
            Return cloneTable
        End Function

        ''' <summary>
        ''' The new row is detached: it holds column defaults but is not in Rows, not counted, and
        ''' not found by FindByKey until Add_750_355Row is called.
        ''' </summary>
        Public Function New_750_355Row() As _750_355Row
            Return CType(NewRow(), _750_355Row)
        End Function

        Public Sub Remove_750_355Row(ByVal row As _750_355Row)
            ' Removes the row at once instead of marking it Deleted, so no pending delete is left
            ' for a later update. A row not in this table throws.
            Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Accepts only a detached row made by this table; a row already in a table throws
        ''' ArgumentException. Set the key properties first, because a key equal to an existing
        ''' row's throws ConstraintException while a primary key is set.
        ''' </summary>
        Public Sub Add_750_355Row(ByVal row As _750_355Row)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Yields the rows as Object, so callers cast each one to _750_355Row. Adding or removing
        ''' rows during the loop throws InvalidOperationException. Rows marked Deleted are still
        ''' yielded, and reading a property of one throws DeletedRowInaccessibleException.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Rows.GetEnumerator
        End Function

#End Region

#Region " Methods protette "

        ''' <summary>
        ''' DataTable calls this for every row it builds, including NewRow, Load and adapter fills,
        ''' so every row in this table is a _750_355Row. The narrowing in New_750_355Row, Item and
        ''' FindByKey depends on it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_355Row(builder)
        End Function

        ''' <summary>
        ''' Must name the same class NewRowFromBuilder creates, because DataTable uses this type
        ''' when it allocates typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_355Row)
        End Function

#End Region

#Region " Methods pubbliche "

        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_355Row

            ' The values must follow the primary key's column order: ChiavePadre, ChiaveCustom,
            ' ChiaveMov, Sys_ProcessId, Sys_UserNumber. Returns Nothing when no row matches.
            ' Rows.Find throws MissingPrimaryKeyException if the table has no primary key, and
            ' ArgumentException if the key has a different number of columns.
            Return CType(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}), _750_355Row)

        End Function

#End Region

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region " Variabili private "

#End Region

#Region " Costructor "

        ''' <summary>
        ''' Friend, so rows come only from this table's NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The table is cached once here. A row's Table never changes for bridator lifetime, so the
            ' cache stays valid. The cast throws if the builder belongs to a table of another
            ' type.
            dt750_355 = CType(Me.Table, _750_355DataTable)
        End Sub

#End Region

#Region " Property "

        Public Property FLAG() As String
            Get
                ' Me(column) reads the Current version, so every getter on a row marked Deleted
                ' throws DeletedRowInaccessibleException.
                Return GetFieldString(Me(dt750_355.FLAGColumn), dt750_355.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.FLAGColumn), Value, dt750_355.FLAGColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre, ChiaveCustom and ChiaveMov, with Sys_ProcessId and Sys_UserNumber, are the
        ''' values FindByKey searches on. Changing any of them on a row already in Rows changes
        ''' which key finds it, and a clash with another row's key fails while the primary key is
        ''' set.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return GetFieldString(Me(dt750_355.ChiavePadreColumn), dt750_355.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.ChiavePadreColumn), Value, dt750_355.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me(dt750_355.ChiaveCustomColumn), dt750_355.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.ChiaveCustomColumn), Value, dt750_355.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return GetFieldString(Me(dt750_355.ChiaveMovColumn), dt750_355.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.ChiaveMovColumn), Value, dt750_355.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property BarArt() As String
            Get
                Return GetFieldString(Me(dt750_355.BarArtColumn), dt750_355.BarArtColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.BarArtColumn), Value, dt750_355.BarArtColumn.ColumnName)
            End Set
        End Property

        Public Property AttAgr() As String
            Get
                Return GetFieldString(Me(dt750_355.AttAgrColumn), dt750_355.AttAgrColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.AttAgrColumn), Value, dt750_355.AttAgrColumn.ColumnName)
            End Set
        End Property

        Public Property SocAgricola() As String
            Get
                Return GetFieldString(Me(dt750_355.SocAgricolaColumn), dt750_355.SocAgricolaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.SocAgricolaColumn), Value, dt750_355.SocAgricolaColumn.ColumnName)
            End Set
        End Property

        Public Property Att1094() As String
            Get
                Return GetFieldString(Me(dt750_355.Att1094Column), dt750_355.Att1094Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.Att1094Column), Value, dt750_355.Att1094Column.ColumnName)
            End Set
        End Property

        Public Property FontiRinno() As String
            Get
                Return GetFieldString(Me(dt750_355.FontiRinnoColumn), dt750_355.FontiRinnoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.FontiRinnoColumn), Value, dt750_355.FontiRinnoColumn.ColumnName)
            End Set
        End Property

        Public Property AttEno() As String
            Get
                Return GetFieldString(Me(dt750_355.AttEnoColumn), dt750_355.AttEnoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.AttEnoColumn), Value, dt750_355.AttEnoColumn.ColumnName)
            End Set
        End Property

        Public Property F1_Codif() As String
            Get
                Return GetFieldString(Me(dt750_355.F1_CodifColumn), dt750_355.F1_CodifColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.F1_CodifColumn), Value, dt750_355.F1_CodifColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Typed as Short, so a value outside -32768 to 32767 overflows when converted for the
        ''' setter, before SetField is reached.
        ''' </summary>
        Public Property F1_CausaEsclStudi() As Short
            Get
                Return GetFieldShort(Me(dt750_355.F1_CausaEsclStudiColumn), dt750_355.F1_CausaEsclStudiColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dt750_355.F1_CausaEsclStudiColumn), Value, dt750_355.F1_CausaEsclStudiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Amounts are Long, so Decimal or Double values are converted on assignment. VB rounds
        ''' half to even, so 2.5 becomes 2 and 3.5 becomes 4; round first if another rule is wanted.
        ''' </summary>
        Public Property F2_ImpScritCont() As Long
            Get
                ' Always passes False for bolNegative; use the overload below to pass True.
                Return GetFieldlong(Me(dt750_355.F2_ImpScritContColumn), dt750_355.F2_ImpScritContColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_355.F2_ImpScritContColumn), Value, dt750_355.F2_ImpScritContColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Reads the same column as the parameterless F2_ImpScritCont, which always passes False.
        ''' Here bolNegative is handed to GetFieldlong unchanged. There is no setter; write through
        ''' the parameterless property.
        ''' </summary>
        Public ReadOnly Property F2_ImpScritCont(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F2_ImpScritContColumn), dt750_355.F2_ImpScritContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F3_IAS() As String
            Get
                Return GetFieldString(Me(dt750_355.F3_IASColumn), dt750_355.F3_IASColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.F3_IASColumn), Value, dt750_355.F3_IASColumn.ColumnName)
            End Set
        End Property

        Public Property F3_Rim() As String
            Get
                Return GetFieldString(Me(dt750_355.F3_RimColumn), dt750_355.F3_RimColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.F3_RimColumn), Value, dt750_355.F3_RimColumn.ColumnName)
            End Set
        End Property

        Public Property F3_Ope() As String
            Get
                Return GetFieldString(Me(dt750_355.F3_OpeColumn), dt750_355.F3_OpeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.F3_OpeColumn), Value, dt750_355.F3_OpeColumn.ColumnName)
            End Set
        End Property

        Public Property F4_UtileEserc() As Long
            Get
                Return GetFieldlong(Me(dt750_355.F4_UtileEsercColumn), dt750_355.F4_UtileEsercColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_355.F4_UtileEsercColumn), Value, dt750_355.F4_UtileEsercColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as the parameterless F4_UtileEserc; bolNegative goes to GetFieldlong as
        ''' given. Read-only.
        ''' </summary>
        Public ReadOnly Property F4_UtileEserc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F4_UtileEsercColumn), dt750_355.F4_UtileEsercColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F5_PerditaEserc() As Long
            Get
                Return GetFieldlong(Me(dt750_355.F5_PerditaEsercColumn), dt750_355.F5_PerditaEsercColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_355.F5_PerditaEsercColumn), Value, dt750_355.F5_PerditaEsercColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as the parameterless F5_PerditaEserc; bolNegative goes to GetFieldlong as
        ''' given. Read-only.
        ''' </summary>
        Public ReadOnly Property F5_PerditaEserc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F5_PerditaEsercColumn), dt750_355.F5_PerditaEsercColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

    End Class

End Class
