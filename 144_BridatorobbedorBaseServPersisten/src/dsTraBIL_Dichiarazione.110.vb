Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_088DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Every column property returns a column field of this instance. After Clone, the copy's
        ''' properties refer to the copy's columns, never to the source table's.
        ''' </summary>
        Public ReadOnly Property Comp_B26Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_B26
            End Get
        End Property

        Public ReadOnly Property CompC_B26Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompC_B26
            End Get
        End Property

        Public ReadOnly Property VerbSindWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVerbSindWGen
            End Get
        End Property

        Public ReadOnly Property MailVerbSindColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailVerbSind
            End Get
        End Property

        Public ReadOnly Property TipoDoc19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoDoc19
            End Get
        End Property

        Public ReadOnly Property Var_DataAllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_DataAll
            End Get
        End Property

        Public ReadOnly Property Var_OraAllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_OraAll
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOpAllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOpAll
            End Get
        End Property

        Public ReadOnly Property Var_DataAll_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_DataAll_C
            End Get
        End Property

        Public ReadOnly Property Var_OraAll_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_OraAll_C
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOpAll_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOpAll_C
            End Get
        End Property

        Public ReadOnly Property AssProfEseguitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAssProfEseguita
            End Get
        End Property

        Public ReadOnly Property Rich_NA5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_NA5
            End Get
        End Property

        Public ReadOnly Property Comp_NA5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_NA5
            End Get
        End Property

        Public ReadOnly Property Erro_NA5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcErro_NA5
            End Get
        End Property

        Public ReadOnly Property CreazioneTEBENIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneTEBENI
            End Get
        End Property

        Public ReadOnly Property XBRLUtPerdZeroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcXBRLUtPerdZero
            End Get
        End Property

        Public ReadOnly Property ExpCrisiImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcExpCrisiImp
            End Get
        End Property

        Public ReadOnly Property RichC_B27Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichC_B27
            End Get
        End Property

        Public ReadOnly Property CompC_B27Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompC_B27
            End Get
        End Property

        Public ReadOnly Property ErroC_B27Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcErroC_B27
            End Get
        End Property

        Public ReadOnly Property Rich_B27Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_B27
            End Get
        End Property

        Public ReadOnly Property Comp_B27Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_B27
            End Get
        End Property

        Public ReadOnly Property Erro_B27Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcErro_B27
            End Get
        End Property

        Public ReadOnly Property RendFinWGenConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRendFinWGenCon
            End Get
        End Property

        Public ReadOnly Property BilConsManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBilConsMan
            End Get
        End Property

        Public ReadOnly Property Var_DataBilManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_DataBilMan
            End Get
        End Property

        Public ReadOnly Property Var_OraBilManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_OraBilMan
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOpBilManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOpBilMan
            End Get
        End Property

        Public ReadOnly Property Erro_C03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcErro_C03
            End Get
        End Property

        Public ReadOnly Property Erro_C14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcErro_C14
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is the second part of the key used by FindByKey, and it is searched for as a
        ''' string.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        Public ReadOnly Property TrasSitContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTrasSitCont
            End Get
        End Property

        Public ReadOnly Property RendComp283Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRendComp283
            End Get
        End Property

        Public ReadOnly Property RendComp283ConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRendComp283Con
            End Get
        End Property

        Public ReadOnly Property ConfIniAzConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConfIniAzCons
            End Get
        End Property

        Public ReadOnly Property DocIstanzaXBRLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocIstanzaXBRL
            End Get
        End Property

        Public ReadOnly Property DocConsorziColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocConsorzi
            End Get
        End Property

        Public ReadOnly Property DocRelaGestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocRelaGest
            End Get
        End Property

        Public ReadOnly Property DocRelaCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocRelaColl
            End Get
        End Property

        Public ReadOnly Property DocRevisoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocRevisore
            End Get
        End Property

        Public ReadOnly Property DocVerbaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocVerbale
            End Get
        End Property

        Public ReadOnly Property DocVerbApprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocVerbAppr
            End Get
        End Property

        Public ReadOnly Property DocVerbNomiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocVerbNomi
            End Get
        End Property

        Public ReadOnly Property DocVerbDeseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocVerbDese
            End Get
        End Property

        Public ReadOnly Property DocVerbCdAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocVerbCdA
            End Get
        End Property

        Public ReadOnly Property DocBilValutaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocBilValuta
            End Get
        End Property

        Public ReadOnly Property DocVerbSindColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocVerbSind
            End Get
        End Property

        Public ReadOnly Property DocBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDocBilancio
            End Get
        End Property

        Public ReadOnly Property PubblicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPubblica
            End Get
        End Property

        Public ReadOnly Property NotificaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNotifica
            End Get
        End Property

        Public ReadOnly Property DatVarArchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarArch
            End Get
        End Property

        Public ReadOnly Property OraVarArchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarArch
            End Get
        End Property

        Public ReadOnly Property SiglaOpArchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOpArch
            End Get
        End Property

        Public ReadOnly Property AcqBilAggrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcqBilAggr
            End Get
        End Property

        Public ReadOnly Property DatVarAcqBilAggColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarAcqBilAgg
            End Get
        End Property

        Public ReadOnly Property OraVarAcqBilAggColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarAcqBilAgg
            End Get
        End Property

        Public ReadOnly Property SiglaOpAcqBilAggColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOpAcqBilAgg
            End Get
        End Property

        Public ReadOnly Property RiportoTestiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRiportoTesti
            End Get
        End Property

        Public ReadOnly Property DichSelRipTesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDichSelRipTes
            End Get
        End Property

        Public ReadOnly Property PeriodoIniSelezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPeriodoIniSelez
            End Get
        End Property

        Public ReadOnly Property PeriodoFinSelezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPeriodoFinSelez
            End Get
        End Property

        Public ReadOnly Property SimulazioneSelezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSimulazioneSelez
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count also counts rows that have been marked Deleted but not yet accepted. It can
        ''' therefore be higher than the number of rows whose values can still be read.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count - 1 throws from Rows(index). A row marked Deleted is still
        ''' returned here, but reading bridator current values will throw.
        ''' </summary>
        Default Public ReadOnly Property Items(ByVal index As Integer) As _BIL_088Row
            Get
                Return CType(Me.Rows(index), _BIL_088Row)
            End Get
        End Property

        ''' <summary>
        ''' MyBase.Clone copies the schema but not the rows, and it returns a new instance of this
        ''' class. InitVars is then run on the copy so bridator column fields refer to the copy's own
        ''' columns and not to those of the source table.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _BIL_088DataTable = CType(MyBase.Clone, _BIL_088DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The new row is detached: it is not counted, enumerated or found by FindByKey until it is
        ''' passed to Add_BIL_088Row. Fill bridator key columns before adding it.
        ''' </summary>
        Public Function New_BIL_088Row() As _BIL_088Row

            Return CType(Me.NewRow, _BIL_088Row)

        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once instead of marking it Deleted. A
        ''' data adapter will then never see a delete to send back. Use Delete on the row when the
        ''' removal must be persisted.
        ''' </summary>
        Public Sub Remove_BIL_088Row(ByVal row As _BIL_088Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' The row must come from New_BIL_088Row on this same table. A row from another table or
        ''' one that is already attached is rejected by Rows.Add. A duplicate ChiavePadre plus
        ''' Sys_NumArc pair raises a constraint exception once the primary key is in place.
        ''' </summary>
        Public Sub Add_BIL_088Row(ByVal row As _BIL_088Row)

            Me.Rows.Add(row)

        End Sub

        ''' <summary>
        ''' The enumerator yields each row as Object, so For Each can use _BIL_088Row as the loop
        ''' type. Adding or removing rows while the loop runs makes the enumerator throw
        ''' InvalidOperationException.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Every row the table builds passes through here, whether it comes from NewRow, a load or
        ''' a fill. This is what makes the casts to _BIL_088Row in Items, New_BIL_088Row and
        ''' FindByKey hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _BIL_088Row(builder)
        End Function

        ''' <summary>
        ''' The type returned here must match the type created in NewRowFromBuilder. DataTable uses
        ''' it when it builds typed row arrays, for example for Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_BIL_088Row)
        End Function

        ''' <summary>
        ''' Rows.Find matches against the table's primary key, so the key must be exactly the two
        ''' columns ChiavePadre and Sys_NumArc, in that order. If no primary key is set, Find throws
        ''' MissingPrimaryKeyException. If no row matches, Find returns Nothing, so the result must
        ''' be checked before use.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal Sys_NumArc As String) As _BIL_088Row
            ' The array order must follow the order of the primary-key columns. Swapping the two
            ' values would search for the wrong key without raising an error.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, Sys_NumArc}), _BIL_088Row)
        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _BIL_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The constructor is Friend, so rows are built only through NewRowFromBuilder. Me.Table is
        ''' already set when the builder creates the row, even while the row is still detached, so
        ''' the cast to _BIL_088DataTable cannot see Nothing here.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            dtBIL_088 = CType(Me.Table, _BIL_088DataTable)
        End Sub

        ''' <summary>
        ''' Each accessor passes the column's current value together with bridator column name to a
        ''' DataRowBase helper. Conversion to String or Short is left to those helpers. On a row
        ''' marked Deleted, reading Me.Item throws DeletedRowInaccessibleException before the helper
        ''' is reached.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.FLAGColumn), dtBIL_088.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The column name is passed along with the value so the base class knows which
                ' field is being written. Writing to an attached row changes bridator RowState to
                ' Modified if it was Unchanged.
                MyBase.SetField(Me.Item(dtBIL_088.FLAGColumn), value, dtBIL_088.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.DatVarColumn), dtBIL_088.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.DatVarColumn), value, dtBIL_088.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.OraVarColumn), dtBIL_088.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.OraVarColumn), value, dtBIL_088.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.FlagEditColumn), dtBIL_088.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.FlagEditColumn), value, dtBIL_088.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre is the first part of the key used by FindByKey. Changing it on an attached
        ''' row re-keys the row, and the change fails if the new pair already exists in the table.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.ChiavePadreColumn), dtBIL_088.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.ChiavePadreColumn), value, dtBIL_088.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property PronSta() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.PronStaColumn), dtBIL_088.PronStaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.PronStaColumn), value, dtBIL_088.PronStaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The property type is Short, so only values from -32768 to 32767 can be assigned through
        ''' it. Wider values must be narrowed by the caller before assignment.
        ''' </summary>
        Public Property TipoBil() As Short
            Get
                Return MyBase.GetFieldShort(Me.Item(dtBIL_088.TipoBilColumn), dtBIL_088.TipoBilColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me.Item(dtBIL_088.TipoBilColumn), value, dtBIL_088.TipoBilColumn.ColumnName)
            End Set
        End Property

        Public Property Simulazione() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.SimulazioneColumn), dtBIL_088.SimulazioneColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.SimulazioneColumn), value, dtBIL_088.SimulazioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Confronto and ScaricaDettaglio use the same Short helpers as TipoBil, so the same range
        ''' applies to them.
        ''' </summary>
        Public Property Confronto() As Short
            Get
                Return MyBase.GetFieldShort(Me.Item(dtBIL_088.ConfrontoColumn), dtBIL_088.ConfrontoColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me.Item(dtBIL_088.ConfrontoColumn), value, dtBIL_088.ConfrontoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Period bounds are held as strings, not dates. Any ordering or validity check between the
        ''' start and end of a period is left to the code that sets them.
        ''' </summary>
        Public Property PeriodoCorrenteIni() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.PeriodoCorrenteIniColumn), dtBIL_088.PeriodoCorrenteIniColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.PeriodoCorrenteIniColumn), value, dtBIL_088.PeriodoCorrenteIniColumn.ColumnName)
            End Set
        End Property

        Public Property PeriodoCorrenteFin() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.PeriodoCorrenteFinColumn), dtBIL_088.PeriodoCorrenteFinColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.PeriodoCorrenteFinColumn), value, dtBIL_088.PeriodoCorrenteFinColumn.ColumnName)
            End Set
        End Property

        Public Property PeriodoPrecIni1() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.PeriodoPrecIni1Column), dtBIL_088.PeriodoPrecIni1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.PeriodoPrecIni1Column), value, dtBIL_088.PeriodoPrecIni1Column.ColumnName)
            End Set
        End Property

        Public Property PeriodoPrecFin1() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.PeriodoPrecFin1Column), dtBIL_088.PeriodoPrecFin1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.PeriodoPrecFin1Column), value, dtBIL_088.PeriodoPrecFin1Column.ColumnName)
            End Set
        End Property

        Public Property Consorzi() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.ConsorziColumn), dtBIL_088.ConsorziColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.ConsorziColumn), value, dtBIL_088.ConsorziColumn.ColumnName)
            End Set
        End Property

        Public Property ScaricaDettaglio() As Short
            Get
                Return MyBase.GetFieldShort(Me.Item(dtBIL_088.ScaricaDettaglioColumn), dtBIL_088.ScaricaDettaglioColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me.Item(dtBIL_088.ScaricaDettaglioColumn), value, dtBIL_088.ScaricaDettaglioColumn.ColumnName)
            End Set
        End Property

        Public Property Filler01() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.Filler01Column), dtBIL_088.Filler01Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.Filler01Column), value, dtBIL_088.Filler01Column.ColumnName)
            End Set
        End Property

        Public Property Filler02() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.Filler02Column), dtBIL_088.Filler02Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.Filler02Column), value, dtBIL_088.Filler02Column.ColumnName)
            End Set
        End Property

        Public Property Filler03() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.Filler03Column), dtBIL_088.Filler03Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.Filler03Column), value, dtBIL_088.Filler03Column.ColumnName)
            End Set
        End Property

        Public Property Filler04() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.Filler04Column), dtBIL_088.Filler04Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.Filler04Column), value, dtBIL_088.Filler04Column.ColumnName)
            End Set
        End Property

        Public Property Var_DataContab() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.Var_DataContabColumn), dtBIL_088.Var_DataContabColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.Var_DataContabColumn), value, dtBIL_088.Var_DataContabColumn.ColumnName)
            End Set
        End Property

        Public Property Var_OraContab() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.Var_OraContabColumn), dtBIL_088.Var_OraContabColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.Var_OraContabColumn), value, dtBIL_088.Var_OraContabColumn.ColumnName)
            End Set
        End Property

        Public Property Var_Data() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.Var_DataColumn), dtBIL_088.Var_DataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.Var_DataColumn), value, dtBIL_088.Var_DataColumn.ColumnName)
            End Set
        End Property

        Public Property Var_Ora() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.Var_OraColumn), dtBIL_088.Var_OraColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.Var_OraColumn), value, dtBIL_088.Var_OraColumn.ColumnName)
            End Set
        End Property

        Public Property Var_SiglaOp() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.Var_SiglaOpColumn), dtBIL_088.Var_SiglaOpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.Var_SiglaOpColumn), value, dtBIL_088.Var_SiglaOpColumn.ColumnName)
            End Set
        End Property

        Public Property Var_DataCCIAA() As String
            Get
                Return MyBase.GetFieldString(Me.Item(dtBIL_088.Var_DataCCIAAColumn), dtBIL_088.Var_DataCCIAAColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me.Item(dtBIL_088.Var_DataCCIAAColumn), value, dtBIL_088.Var_DataCCIAAColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
