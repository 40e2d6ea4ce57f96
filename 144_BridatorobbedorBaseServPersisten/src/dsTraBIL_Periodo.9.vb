Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region "Properties"

        ''' <summary>
        ''' Each property reads and writes bridator column through the cached table field, passing the
        ''' column name with the value.
        ''' </summary>
        Public Property PrResPresDel As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_001.PrResPresDelColumn), dtBIL_001.PrResPresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_001.PrResPresDelColumn), Value, dtBIL_001.PrResPresDelColumn.ColumnName)
            End Set
        End Property

        Public Property CapResPresDel As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_001.CapResPresDelColumn), dtBIL_001.CapResPresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_001.CapResPresDelColumn), Value, dtBIL_001.CapResPresDelColumn.ColumnName)
            End Set
        End Property

        Public Property IndResPresDel As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_001.IndResPresDelColumn), dtBIL_001.IndResPresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_001.IndResPresDelColumn), Value, dtBIL_001.IndResPresDelColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoPresDel As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_001.TelefonoPresDelColumn), dtBIL_001.TelefonoPresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_001.TelefonoPresDelColumn), Value, dtBIL_001.TelefonoPresDelColumn.ColumnName)
            End Set
        End Property

        Public Property EMailPresDel As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_001.EMailPresDelColumn), dtBIL_001.EMailPresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_001.EMailPresDelColumn), Value, dtBIL_001.EMailPresDelColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' InsManProf is the only Short field here. The rest of this row's fields are strings.
        ''' </summary>
        Public Property InsManProf As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_001.InsManProfColumn), dtBIL_001.InsManProfColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Of Short)(Me(dtBIL_001.InsManProfColumn), Value, dtBIL_001.InsManProfColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The last period date is kept as a String, not a Date, so any format rules belong to the
        ''' code that writes it.
        ''' </summary>
        Public Property DataUltimoPeriodo As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_001.DataUltimoPeriodoColumn), dtBIL_001.DataUltimoPeriodoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_001.DataUltimoPeriodoColumn), Value, dtBIL_001.DataUltimoPeriodoColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "ChildConstraints"

        ''' <summary>
        ''' Gets the BIL_004 rows linked through the relation named "BIL_001BIL_004". Returns an
        ''' empty array when there are none. If the table has no relation of that name, the lookup
        ''' gives Nothing and GetChildRows throws.
        ''' </summary>
        Public Function GetBIL_004Rows() As _BIL_004Row()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("BIL_001BIL_004")), _BIL_004Row())
        End Function
#End Region

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _BIL_004DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcDataCloseBil As DataColumn
        Private dcDataOpenBil As DataColumn
        Private dcPeriodoCorrente As DataColumn
        Private dcSimulazione As DataColumn
        Private dcPeriodoChiuso As DataColumn
        Private dcTipoBilancio As DataColumn
        Private dcTipoNI As DataColumn
        Private dcConsorzi As DataColumn
        Private dcLinguaDocumenti As DataColumn
        Private dcRipCEE As DataColumn
        Private dcRipCons As DataColumn
        Private dcSys_Identity As DataColumn

        ''' <summary>
        ''' Builds the columns before setting the base properties. InitClass only needs the table
        ''' name passed to the base constructor.
        ''' </summary>
        Friend Sub New()
            MyBase.New("BIL_004")
            Me.InitClass()
            ' These base-class settings are the same in both constructors, so a change to one must
            ' go into the other.
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 1
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Takes only the name from the given table. No columns are copied from it here.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 1
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Binds each field to the column of the same name in this table. A name with no matching
        ''' column leaves bridator field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcDataCloseBil = MyBase.Columns("DataCloseBil")
            Me.dcDataOpenBil = MyBase.Columns("DataOpenBil")
            Me.dcPeriodoCorrente = MyBase.Columns("PeriodoCorrente")
            Me.dcSimulazione = MyBase.Columns("Simulazione")
            Me.dcPeriodoChiuso = MyBase.Columns("PeriodoChiuso")
            Me.dcTipoBilancio = MyBase.Columns("TipoBilancio")
            Me.dcTipoNI = MyBase.Columns("TipoNI")
            Me.dcConsorzi = MyBase.Columns("Consorzi")
            Me.dcLinguaDocumenti = MyBase.Columns("LinguaDocumenti")
            Me.dcRipCEE = MyBase.Columns("RipCEE")
            Me.dcRipCons = MyBase.Columns("RipCons")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
        End Sub

        ''' <summary>
        ''' Columns are added in this order, which fixes their ordinals. A string longer than a
        ''' column's MaxLength makes the assignment throw, so FLAG takes 1 character and
        ''' DataCloseBil takes 8.
        ''' </summary>
        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            ' The "PK" extended property marks ChiavePadre, DataCloseBil, DataOpenBil and
            ' Simulazione as key columns for code that reads ExtendedProperties. The in-memory key
            ' is ChiavePadre plus Sys_Identity, set below.
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadre)
            Me.dcDataCloseBil = New DataColumn("DataCloseBil", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataCloseBil.MaxLength = 8
            Me.dcDataCloseBil.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcDataCloseBil)
            Me.dcDataOpenBil = New DataColumn("DataOpenBil", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataOpenBil.MaxLength = 8
            Me.dcDataOpenBil.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcDataOpenBil)
            Me.dcPeriodoCorrente = New DataColumn("PeriodoCorrente", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoCorrente.MaxLength = 1
            MyBase.Columns.Add(Me.dcPeriodoCorrente)
            Me.dcSimulazione = New DataColumn("Simulazione", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSimulazione.MaxLength = 1
            Me.dcSimulazione.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcSimulazione)
            Me.dcPeriodoChiuso = New DataColumn("PeriodoChiuso", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPeriodoChiuso.MaxLength = 1
            MyBase.Columns.Add(Me.dcPeriodoChiuso)
            ' TipoBilancio, TipoNI and LinguaDocumenti are Short columns, read and written through
            ' GetFieldShort and SetField(Of Short). The other flag-like columns are one-character
            ' strings.
            Me.dcTipoBilancio = New DataColumn("TipoBilancio", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoBilancio)
            Me.dcTipoNI = New DataColumn("TipoNI", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoNI)
            Me.dcConsorzi = New DataColumn("Consorzi", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConsorzi.MaxLength = 1
            MyBase.Columns.Add(Me.dcConsorzi)
            Me.dcLinguaDocumenti = New DataColumn("LinguaDocumenti", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcLinguaDocumenti)
            Me.dcRipCEE = New DataColumn("RipCEE", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcRipCEE.MaxLength = 1
            MyBase.Columns.Add(Me.dcRipCEE)
            Me.dcRipCons = New DataColumn("RipCons", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcRipCons.MaxLength = 1
            MyBase.Columns.Add(Me.dcRipCons)
            ' Each new row takes the next counter value, starting at 1 and rising by 1, when it is
            ' created. Within one table this keeps ChiavePadre plus Sys_Identity distinct even for
            ' rows with the same ChiavePadre.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            ' Sys_Identity never takes DBNull, so every row has a key value for FindByKey.
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' The primary key is ChiavePadre plus Sys_Identity, in that order. Passing True makes
            ' this constraint the table's PrimaryKey, which Rows.Find in FindByKey needs, and it
            ' also makes ChiavePadre non-nullable. It is added after both columns, since a
            ' constraint may only use columns already in this table.
            Me.Constraints.Add(New UniqueConstraint(
              "UqcBIL_004",
              New DataColumn() {Me.dcChiavePadre, Me.dcSys_Identity},
              True))
        End Sub

#Region "Columns"

        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property DataCloseBilColumn() As DataColumn
            Get
                Return Me.dcDataCloseBil
            End Get
        End Property

        Public ReadOnly Property DataOpenBilColumn() As DataColumn
            Get
                Return Me.dcDataOpenBil
            End Get
        End Property

        Public ReadOnly Property PeriodoCorrenteColumn() As DataColumn
            Get
                Return Me.dcPeriodoCorrente
            End Get
        End Property

        Public ReadOnly Property SimulazioneColumn() As DataColumn
            Get
                Return Me.dcSimulazione
            End Get
        End Property

        Public ReadOnly Property PeriodoChiusoColumn() As DataColumn
            Get
                Return Me.dcPeriodoChiuso
            End Get
        End Property

        Public ReadOnly Property TipoBilancioColumn() As DataColumn
            Get
                Return Me.dcTipoBilancio
            End Get
        End Property

        Public ReadOnly Property TipoNIColumn() As DataColumn
            Get
                Return Me.dcTipoNI
            End Get
        End Property

        Public ReadOnly Property ConsorziColumn() As DataColumn
            Get
                Return Me.dcConsorzi
            End Get
        End Property

        Public ReadOnly Property LinguaDocumentiColumn() As DataColumn
            Get
                Return Me.dcLinguaDocumenti
            End Get
        End Property

        Public ReadOnly Property RipCEEColumn() As DataColumn
            Get
                Return Me.dcRipCEE
            End Get
        End Property

        Public ReadOnly Property RipConsColumn() As DataColumn
            Get
                Return Me.dcRipCons
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
#End Region

        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count - 1 makes Rows throw.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _BIL_004Row
            Get
                Return CType(Me.Rows(index), _BIL_004Row)
            End Get
        End Property

        Public Overrides Function Clone() As System.Data.DataTable
            ' The clone has bridator own DataColumn objects, so InitVars binds the column fields to the
            ' clone's columns by name. Without it, the clone's typed accessors would point at the
            ' source table's columns.
            Dim cln As _BIL_004DataTable = CType(MyBase.Clone, _BIL_004DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Makes a detached row of this table's type. It already has bridator Sys_Identity value but is
        ''' not in Rows until Add_BIL_004Row.
        ''' </summary>
        Public Function New_BIL_004Row() As _BIL_004Row
            Return CType(Me.NewRow, _BIL_004Row)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row outright, as Delete followed by AcceptChanges would. The
        ''' removal is then absent from GetChanges and cannot reach the database through change
        ''' tracking.
        ''' </summary>
        Public Sub Remove_BIL_004Row(ByVal row As _BIL_004Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Throws if the row belongs to another table or breaks the unique key.
        ''' </summary>
        Public Sub Add_BIL_004Row(ByVal row As _BIL_004Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Gives each row as a DataRow, so a For Each over this table needs a cast to _BIL_004Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' This override makes NewRow and loaded rows come back as _BIL_004Row, so the casts in
        ''' Item and New_BIL_004Row hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _BIL_004Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_BIL_004Row)
        End Function

        Public Overloads Function FindByKey(ByVal ChiavePadre As String, ByVal Sys_Identity As Integer) As _BIL_004Row
            ' The values must follow the key order ChiavePadre, then Sys_Identity. Returns Nothing
            ' when no row matches.
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadre, Sys_Identity}), _BIL_004Row)
        End Function

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _BIL_004Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Caches the owning table so the property accessors can reach bridator typed columns.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dtBIL_004 = CType(Me.Table, _BIL_004DataTable)
        End Sub

#Region "Properties"

        ''' <summary>
        ''' Every property here goes through the base GetField and SetField helpers with the column
        ''' name. A new column needs a field, an InitVars line, an InitClass block, a column
        ''' property and a row property, all using the same name.
        ''' </summary>
        Public Property FLAG As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.FLAGColumn), dtBIL_004.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.FLAGColumn), Value, dtBIL_004.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.DatVarColumn), dtBIL_004.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.DatVarColumn), Value, dtBIL_004.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.OraVarColumn), dtBIL_004.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.OraVarColumn), Value, dtBIL_004.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.FlagEditColumn), dtBIL_004.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.FlagEditColumn), Value, dtBIL_004.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadre As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.ChiavePadreColumn), dtBIL_004.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.ChiavePadreColumn), Value, dtBIL_004.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read on bridator own, this close date is only part of the row's key. The in-memory key is
        ''' ChiavePadre plus Sys_Identity.
        ''' </summary>
        Public Property DataCloseBil As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.DataCloseBilColumn), dtBIL_004.DataCloseBilColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.DataCloseBilColumn), Value, dtBIL_004.DataCloseBilColumn.ColumnName)
            End Set
        End Property

        Public Property DataOpenBil As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.DataOpenBilColumn), dtBIL_004.DataOpenBilColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.DataOpenBilColumn), Value, dtBIL_004.DataOpenBilColumn.ColumnName)
            End Set
        End Property

        Public Property PeriodoCorrente As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.PeriodoCorrenteColumn), dtBIL_004.PeriodoCorrenteColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.PeriodoCorrenteColumn), Value, dtBIL_004.PeriodoCorrenteColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Simulazione carries the "PK" marker, so a change to bridator value alters that marked key.
        ''' </summary>
        Public Property Simulazione As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.SimulazioneColumn), dtBIL_004.SimulazioneColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.SimulazioneColumn), Value, dtBIL_004.SimulazioneColumn.ColumnName)
            End Set
        End Property

        Public Property PeriodoChiuso As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.PeriodoChiusoColumn), dtBIL_004.PeriodoChiusoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.PeriodoChiusoColumn), Value, dtBIL_004.PeriodoChiusoColumn.ColumnName)
            End Set
        End Property

        Public Property TipoBilancio As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_004.TipoBilancioColumn), dtBIL_004.TipoBilancioColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Of Short)(Me(dtBIL_004.TipoBilancioColumn), Value, dtBIL_004.TipoBilancioColumn.ColumnName)
            End Set
        End Property

        Public Property TipoNI As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_004.TipoNIColumn), dtBIL_004.TipoNIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Of Short)(Me(dtBIL_004.TipoNIColumn), Value, dtBIL_004.TipoNIColumn.ColumnName)
            End Set
        End Property

        Public Property Consorzi As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.ConsorziColumn), dtBIL_004.ConsorziColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.ConsorziColumn), Value, dtBIL_004.ConsorziColumn.ColumnName)
            End Set
        End Property

        Public Property LinguaDocumenti As Short
            Get
                Return MyBase.GetFieldShort(Me(dtBIL_004.LinguaDocumentiColumn), dtBIL_004.LinguaDocumentiColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Of Short)(Me(dtBIL_004.LinguaDocumentiColumn), Value, dtBIL_004.LinguaDocumentiColumn.ColumnName)
            End Set
        End Property

        Public Property RipCEE As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.RipCEEColumn), dtBIL_004.RipCEEColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.RipCEEColumn), Value, dtBIL_004.RipCEEColumn.ColumnName)
            End Set
        End Property

        Public Property RipCons As String
            Get
                Return MyBase.GetFieldString(Me(dtBIL_004.RipConsColumn), dtBIL_004.RipConsColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Of String)(Me(dtBIL_004.RipConsColumn), Value, dtBIL_004.RipConsColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "ChildConstraints"
#End Region

    End Class

End Class
