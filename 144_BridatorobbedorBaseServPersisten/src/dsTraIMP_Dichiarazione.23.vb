Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
  Inherits DataSetBase

  Partial Public Class _IMP_044DataTable

    Inherits DataTableBase
    Implements IEnumerable

    ''' <summary>
    ''' Defines every column and then the table key. The order of the Columns.Add calls fixes each
    ''' column's ordinal and bridator element order in XML written from this table.
    ''' </summary>
    Private Sub InitClass()
      'Colonna FLAG
      dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, MappingType.Element)
      ' Strings longer than MaxLength are rejected when assigned, so FLAG holds at most one
      ' character. The same limit applies to every other column below that sets MaxLength.
      dcFLAG.MaxLength = 1
      Columns.Add(dcFLAG)
      'Colonna DatVar
      dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, MappingType.Element)
      dcDatVar.MaxLength = 6
      Columns.Add(dcDatVar)
      'Colonna OraVar
      dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, MappingType.Element)
      dcOraVar.MaxLength = 4
      Columns.Add(dcOraVar)
      'Colonna FlagEdit
      dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, MappingType.Element)
      dcFlagEdit.MaxLength = 1
      Columns.Add(dcFlagEdit)
      'Colonna ChiavePadre
      dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, MappingType.Element)
      dcChiavePadre.MaxLength = 6
      ' The PK extended property is metadata for code that reads ExtendedProperties. The table's
      ' actual key is set by the constraint at the end of InitClass.
      dcChiavePadre.ExtendedProperties.Add("PK", True)
      Columns.Add(dcChiavePadre)
      'Colonna ChiaveCustom
      dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, MappingType.Element)
      dcChiaveCustom.MaxLength = 3
      dcChiaveCustom.ExtendedProperties.Add("PK", True)
      Columns.Add(dcChiaveCustom)
      'Colonna PlusvAut_daAltA_c1
      dcPlusvAut_daAltA_c1 = New DataColumn("PlusvAut_daAltA_c1", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcPlusvAut_daAltA_c1)
      'Colonna PlusvAut_daAltA_c2
      dcPlusvAut_daAltA_c2 = New DataColumn("PlusvAut_daAltA_c2", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcPlusvAut_daAltA_c2)
      'Colonna PlusvRamoAz_c1
      dcPlusvRamoAz_c1 = New DataColumn("PlusvRamoAz_c1", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcPlusvRamoAz_c1)
      'Colonna PlusvNoRateizz_c1
      dcPlusvNoRateizz_c1 = New DataColumn("PlusvNoRateizz_c1", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcPlusvNoRateizz_c1)
      'Colonna PlusvNoRateizz_c2
      dcPlusvNoRateizz_c2 = New DataColumn("PlusvNoRateizz_c2", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcPlusvNoRateizz_c2)
      'Colonna ContrNoRateizz
      dcContrNoRateizz = New DataColumn("ContrNoRateizz", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcContrNoRateizz)
      'Colonna ContrAut_daAltA
      dcContrAut_daAltA = New DataColumn("ContrAut_daAltA", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcContrAut_daAltA)
      'Colonna CompAmmArt95c5
      dcCompAmmArt95c5 = New DataColumn("CompAmmArt95c5", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcCompAmmArt95c5)
      'Colonna CompNoSoci
      dcCompNoSoci = New DataColumn("CompNoSoci", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcCompNoSoci)
      'Colonna CompProf
      dcCompProf = New DataColumn("CompProf", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcCompProf)
      'Colonna CompCoCoCo
      dcCompCoCoCo = New DataColumn("CompCoCoCo", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcCompCoCoCo)
      'Colonna SpesePiuEs
      dcSpesePiuEs = New DataColumn("SpesePiuEs", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcSpesePiuEs)
      'Colonna SpManutComp
      dcSpManutComp = New DataColumn("SpManutComp", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcSpManutComp)
      'Colonna PlusvRat_c1
      dcPlusvRat_c1 = New DataColumn("PlusvRat_c1", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcPlusvRat_c1)
      'Colonna PlusvRat_c2
      dcPlusvRat_c2 = New DataColumn("PlusvRat_c2", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcPlusvRat_c2)
      'Colonna QuotaPlusv_c1
      dcQuotaPlusv_c1 = New DataColumn("QuotaPlusv_c1", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcQuotaPlusv_c1)
      'Colonna QuotaPlusv_c2
      dcQuotaPlusv_c2 = New DataColumn("QuotaPlusv_c2", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcQuotaPlusv_c2)
      'Colonna ContrRat_c1
      dcContrRat_c1 = New DataColumn("ContrRat_c1", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcContrRat_c1)
      'Colonna QuotaContr_c2
      dcQuotaContr_c2 = New DataColumn("QuotaContr_c2", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcQuotaContr_c2)
      'Colonna ForzaQuadro
      dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(System.String), Nothing, MappingType.Element)
      dcForzaQuadro.MaxLength = 1
      Columns.Add(dcForzaQuadro)
      'Colonna Calc_G
      dcCalc_G = New DataColumn("Calc_G", GetType(System.Int16), Nothing, MappingType.Element)
      Columns.Add(dcCalc_G)
      'Colonna RicArt85_c2
      dcRicArt85_c2 = New DataColumn("RicArt85_c2", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcRicArt85_c2)
      'Colonna AltriRicavi
      dcAltriRicavi = New DataColumn("AltriRicavi", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcAltriRicavi)
      'Colonna EsistInizialiArt92
      dcEsistInizialiArt92 = New DataColumn("EsistInizialiArt92", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcEsistInizialiArt92)
      'Colonna EsistInizialiArt93
      dcEsistInizialiArt93 = New DataColumn("EsistInizialiArt93", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcEsistInizialiArt93)
      'Colonna CostiMatPrime
      dcCostiMatPrime = New DataColumn("CostiMatPrime", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcCostiMatPrime)
      'Colonna SpeRappDed100
      dcSpeRappDed100 = New DataColumn("SpeRappDed100", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcSpeRappDed100)
      'Colonna SpeDedParziale
      dcSpeDedParziale = New DataColumn("SpeDedParziale", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcSpeDedParziale)
      'Colonna SpeDedParziale75
      dcSpeDedParziale75 = New DataColumn("SpeDedParziale75", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcSpeDedParziale75)
      'Colonna RicGestCaratt
      dcRicGestCaratt = New DataColumn("RicGestCaratt", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcRicGestCaratt)
      'Colonna RapprLimDed
      dcRapprLimDed = New DataColumn("RapprLimDed", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcRapprLimDed)
      'Colonna SpeAlb
      dcSpeAlb = New DataColumn("SpeAlb", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcSpeAlb)
      'Colonna SpeAlbDed
      dcSpeAlbDed = New DataColumn("SpeAlbDed", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcSpeAlbDed)
      'Colonna RegForfSucc
      dcRegForfSucc = New DataColumn("RegForfSucc", GetType(System.String), Nothing, MappingType.Element)
      dcRegForfSucc.MaxLength = 1
      Columns.Add(dcRegForfSucc)
      'Colonna SpPubblicita
      dcSpPubblicita = New DataColumn("SpPubblicita", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcSpPubblicita)
      'Colonna CompPosDivAltAPF
      dcCompPosDivAltAPF = New DataColumn("CompPosDivAltAPF", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcCompPosDivAltAPF)
      'Colonna CompNegDivAltAPF
      dcCompNegDivAltAPF = New DataColumn("CompNegDivAltAPF", GetType(System.Int64), Nothing, MappingType.Element)
      Columns.Add(dcCompNegDivAltAPF)
      'Colonna CausaEsclStudi
      dcCausaEsclStudi = New DataColumn("CausaEsclStudi", GetType(System.Int16), Nothing, MappingType.Element)
      Columns.Add(dcCausaEsclStudi)
      'Colonna Sys_NumArc
      dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, MappingType.Element)
      ' Part of the table key through the constraint at the end of InitClass. Unlike the two key
      ' columns above, it carries no PK extended property.
      dcSys_NumArc.MaxLength = 5
      Columns.Add(dcSys_NumArc)
      'Colonna Sys_Identity
      dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, MappingType.Element)
      dcSys_Identity.AllowDBNull = False
      ' Sys_Identity is filled by the table, not by the caller. With seed 1 and step 1, the
      ' first row created gets 1 and the next gets 2. Values taken by rows that were later
      ' removed are not handed out again.
      dcSys_Identity.AutoIncrement = True
      dcSys_Identity.AutoIncrementSeed = 1
      dcSys_Identity.AutoIncrementStep = 1
      Columns.Add(dcSys_Identity)
      'Colonna Sys_NumDic
      dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, MappingType.Element)
      ' Sys_NumDic has no default and does not accept DBNull, so it must be set before the row
      ' is added.
      dcSys_NumDic.AllowDBNull = False
      Columns.Add(dcSys_NumDic)
      ' Added last because a constraint can only name columns already in this table. The True
      ' flag makes ChiavePadre, ChiaveCustom and Sys_NumArc the table's primary key, and
      ' Rows.Find in FindByKey depends on that. Adding a second row with the same three values
      ' throws a ConstraintException.
      Constraints.Add(New UniqueConstraint("UqcIMP_044", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
    End Sub 'InitClass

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

    Public ReadOnly Property ChiavePadreColumn() As DataColumn
      Get
        Return dcChiavePadre
      End Get
    End Property

    Public ReadOnly Property ChiaveCustomColumn() As DataColumn
      Get
        Return dcChiaveCustom
      End Get
    End Property

    Public ReadOnly Property PlusvAut_daAltA_c1Column() As DataColumn
      Get
        Return dcPlusvAut_daAltA_c1
      End Get
    End Property

    Public ReadOnly Property PlusvAut_daAltA_c2Column() As DataColumn
      Get
        Return dcPlusvAut_daAltA_c2
      End Get
    End Property

    Public ReadOnly Property PlusvRamoAz_c1Column() As DataColumn
      Get
        Return dcPlusvRamoAz_c1
      End Get
    End Property

    Public ReadOnly Property PlusvNoRateizz_c1Column() As DataColumn
      Get
        Return dcPlusvNoRateizz_c1
      End Get
    End Property

    Public ReadOnly Property PlusvNoRateizz_c2Column() As DataColumn
      Get
        Return dcPlusvNoRateizz_c2
      End Get
    End Property

    Public ReadOnly Property ContrNoRateizzColumn() As DataColumn
      Get
        Return dcContrNoRateizz
      End Get
    End Property

    Public ReadOnly Property ContrAut_daAltAColumn() As DataColumn
      Get
        Return dcContrAut_daAltA
      End Get
    End Property

    Public ReadOnly Property CompAmmArt95c5Column() As DataColumn
      Get
        Return dcCompAmmArt95c5
      End Get
    End Property

    Public ReadOnly Property CompNoSociColumn() As DataColumn
      Get
        Return dcCompNoSoci
      End Get
    End Property

    Public ReadOnly Property CompProfColumn() As DataColumn
      Get
        Return dcCompProf
      End Get
    End Property

    Public ReadOnly Property CompCoCoCoColumn() As DataColumn
      Get
        Return dcCompCoCoCo
      End Get
    End Property

    Public ReadOnly Property SpesePiuEsColumn() As DataColumn
      Get
        Return dcSpesePiuEs
      End Get
    End Property

    Public ReadOnly Property SpManutCompColumn() As DataColumn
      Get
        Return dcSpManutComp
      End Get
    End Property

    Public ReadOnly Property PlusvRat_c1Column() As DataColumn
      Get
        Return dcPlusvRat_c1
      End Get
    End Property

    Public ReadOnly Property PlusvRat_c2Column() As DataColumn
      Get
        Return dcPlusvRat_c2
      End Get
    End Property

    Public ReadOnly Property QuotaPlusv_c1Column() As DataColumn
      Get
        Return dcQuotaPlusv_c1
      End Get
    End Property

    Public ReadOnly Property QuotaPlusv_c2Column() As DataColumn
      Get
        Return dcQuotaPlusv_c2
      End Get
    End Property

    Public ReadOnly Property ContrRat_c1Column() As DataColumn
      Get
        Return dcContrRat_c1
      End Get
    End Property

    Public ReadOnly Property QuotaContr_c2Column() As DataColumn
      Get
        Return dcQuotaContr_c2
      End Get
    End Property

    Public ReadOnly Property ForzaQuadroColumn() As DataColumn
      Get
        Return dcForzaQuadro
      End Get
    End Property

    Public ReadOnly Property Calc_GColumn() As DataColumn
      Get
        Return dcCalc_G
      End Get
    End Property

    Public ReadOnly Property RicArt85_c2Column() As DataColumn
      Get
        Return dcRicArt85_c2
      End Get
    End Property

    Public ReadOnly Property AltriRicaviColumn() As DataColumn
      Get
        Return dcAltriRicavi
      End Get
    End Property

    Public ReadOnly Property EsistInizialiArt92Column() As DataColumn
      Get
        Return dcEsistInizialiArt92
      End Get
    End Property

    Public ReadOnly Property EsistInizialiArt93Column() As DataColumn
      Get
        Return dcEsistInizialiArt93
      End Get
    End Property

    Public ReadOnly Property CostiMatPrimeColumn() As DataColumn
      Get
        Return dcCostiMatPrime
      End Get
    End Property

    Public ReadOnly Property SpeRappDed100Column() As DataColumn
      Get
        Return dcSpeRappDed100
      End Get
    End Property

    Public ReadOnly Property SpeDedParzialeColumn() As DataColumn
      Get
        Return dcSpeDedParziale
      End Get
    End Property

    Public ReadOnly Property SpeDedParziale75Column() As DataColumn
      Get
        Return dcSpeDedParziale75
      End Get
    End Property

    Public ReadOnly Property RicGestCarattColumn() As DataColumn
      Get
        Return dcRicGestCaratt
      End Get
    End Property

    Public ReadOnly Property RapprLimDedColumn() As DataColumn
      Get
        Return dcRapprLimDed
      End Get
    End Property

    Public ReadOnly Property SpeAlbColumn() As DataColumn
      Get
        Return dcSpeAlb
      End Get
    End Property

    Public ReadOnly Property SpeAlbDedColumn() As DataColumn
      Get
        Return dcSpeAlbDed
      End Get
    End Property

    Public ReadOnly Property RegForfSuccColumn() As DataColumn
      Get
        Return dcRegForfSucc
      End Get
    End Property

    Public ReadOnly Property SpPubblicitaColumn() As DataColumn
      Get
        Return dcSpPubblicita
      End Get
    End Property

    Public ReadOnly Property CompPosDivAltAPFColumn() As DataColumn
      Get
        Return dcCompPosDivAltAPF
      End Get
    End Property

    Public ReadOnly Property CompNegDivAltAPFColumn() As DataColumn
      Get
        Return dcCompNegDivAltAPF
      End Get
    End Property

    Public ReadOnly Property CausaEsclStudiColumn() As DataColumn
      Get
        Return dcCausaEsclStudi
      End Get
    End Property

    Public ReadOnly Property Sys_NumArcColumn() As DataColumn
      Get
        Return dcSys_NumArc
      End Get
    End Property

    Public ReadOnly Property Sys_IdentityColumn() As DataColumn
      Get
        Return dcSys_Identity
      End Get
    End Property

    Public ReadOnly Property Sys_NumDicColumn() As DataColumn
      Get
        Return dcSys_NumDic
      End Get
    End Property

    ''' <summary>
    ''' Counts every row in the collection, including rows in Deleted state whose deletion has not
    ''' yet been accepted.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
      Get
        Return Rows.Count
      End Get
    End Property

    ''' <summary>
    ''' Like Count, this can return a Deleted row, whose field values cannot be read. An index
    ''' outside 0 to Count - 1 throws.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As _IMP_044Row
      Get
        Return CType(Rows(index), _IMP_044Row)
      End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone builds a new table of this type with the schema but no rows. InitVars is then
    ''' run on that copy before it is returned. dt and dt1 refer to the same object.
    ''' </summary>
    Public Overrides Function Clone() As DataTable
      Dim dt As DataTable = CType(MyBase.Clone(), DataTable)
      Dim dt1 As _IMP_044DataTable = CType(dt, _IMP_044DataTable)
      dt1.InitVars()
      Return dt
    End Function 'Clone

    ''' <summary>
    ''' The new row is detached and not in Rows until it is passed to Add_IMP_044Row. Bridator
    ''' Sys_Identity value is already assigned at this point.
    ''' </summary>
    Public Function New_IMP_044Row() As _IMP_044Row
      Return CType(NewRow(), _IMP_044Row)
    End Function 'New_IMP_044Row

    ''' <summary>
    ''' Rows.Remove takes the row out of the table entirely instead of marking it Deleted. No
    ''' deletion is left among the pending changes for an adapter to send. A row that is not in
    ''' this table cannot be removed.
    ''' </summary>
    Public Sub Remove_IMP_044Row(ByVal row As _IMP_044Row)
      Rows.Remove(row)
    End Sub 'Remove_IMP_044Row

    ''' <summary>
    ''' Fails if the row belongs to another table, is already in this one, repeats an existing
    ''' key, or still has a null Sys_NumDic. Create the row with New_IMP_044Row so it has this
    ''' table's columns.
    ''' </summary>
    Public Sub Add_IMP_044Row(ByVal row As _IMP_044Row)
      Rows.Add(row)
    End Sub 'Add_IMP_044Row

    ''' <summary>
    ''' Enumerates the raw row collection, Deleted rows included. Adding or removing rows while
    ''' enumerating throws.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
      Return Rows.GetEnumerator()
    End Function 'GetEnumerator

    ''' <summary>
    ''' Together with GetRowType, this makes NewRow and row loading produce _IMP_044Row instances.
    ''' The casts in Item, New_IMP_044Row and FindByKey rely on that.
    ''' </summary>
    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
      Return New _IMP_044Row(builder)
    End Function 'NewRowFromBuilder

    Protected Overrides Function GetRowType() As System.Type
      Return GetType(_IMP_044Row)
    End Function 'GetRowType

    ''' <summary>
    ''' Values must be given in key order: ChiavePadre, ChiaveCustom, Sys_NumArc. Returns Nothing
    ''' when no row matches. Text comparison follows the table's CaseSensitive setting.
    ''' </summary>
    Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _IMP_044Row
      Return CType(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _IMP_044Row)
    End Function

  End Class '_IMP_044DataTable


  <System.Diagnostics.DebuggerStepThrough()> _
  Partial Public Class _IMP_044Row
    Inherits DataRowBase

    Friend Sub New(ByVal rb As DataRowBuilder)
              MyBase.New(rb)
              ' Caches the owning table so each accessor can reach bridator typed column without a
              ' cast on every call. The cast relies on the builder coming from an
              ' _IMP_044DataTable, as NewRowFromBuilder supplies.
              Me.dtIMP_044 = CType(MyBase.Table, _IMP_044DataTable)
    End Sub 'New

        Public Property FLAG() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_044.FLAGColumn), Me.dtIMP_044.FLAGColumn.ColumnName)
            End Get

            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_044.FLAGColumn), Value, Me.dtIMP_044.FLAGColumn.ColumnName)
            End Set

        End Property

        Public Property DatVar() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_044.DatVarColumn), Me.dtIMP_044.DatVarColumn.ColumnName)
            End Get

            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_044.DatVarColumn), Value, Me.dtIMP_044.DatVarColumn.ColumnName)
            End Set

        End Property

        Public Property OraVar() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_044.OraVarColumn), Me.dtIMP_044.OraVarColumn.ColumnName)
            End Get

            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_044.OraVarColumn), Value, Me.dtIMP_044.OraVarColumn.ColumnName)
            End Set

        End Property

        Public Property FlagEdit() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_044.FlagEditColumn), Me.dtIMP_044.FlagEditColumn.ColumnName)
            End Get

            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_044.FlagEditColumn), Value, Me.dtIMP_044.FlagEditColumn.ColumnName)
            End Set

        End Property

        Public Property ChiavePadre() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_044.ChiavePadreColumn), Me.dtIMP_044.ChiavePadreColumn.ColumnName)
            End Get

            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_044.ChiavePadreColumn), Value, Me.dtIMP_044.ChiavePadreColumn.ColumnName)
            End Set

        End Property

        Public Property ChiaveCustom() As String

            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_044.ChiaveCustomColumn), Me.dtIMP_044.ChiaveCustomColumn.ColumnName)
            End Get

            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_044.ChiaveCustomColumn), Value, Me.dtIMP_044.ChiaveCustomColumn.ColumnName)
            End Set

        End Property

        Public Property PlusvAut_daAltA_c1() As Long

            Get
                ' The plain getter always passes False for bolNegative. Use the overload below
                ' to pass a different flag. The same pair of accessors repeats for each Int64
                ' column.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_044.PlusvAut_daAltA_c1Column), Me.dtIMP_044.PlusvAut_daAltA_c1Column.ColumnName, False)
            End Get

            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_044.PlusvAut_daAltA_c1Column), Value, Me.dtIMP_044.PlusvAut_daAltA_c1Column.ColumnName)
            End Set

        End Property

        ''' <summary>
        ''' Read-only overload that forwards the caller's bolNegative. The value itself is written
        ''' only through the parameterless property.
        ''' </summary>
        Public ReadOnly Property PlusvAut_daAltA_c1(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_044.PlusvAut_daAltA_c1Column), Me.dtIMP_044.PlusvAut_daAltA_c1Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property PlusvAut_daAltA_c2() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_044.PlusvAut_daAltA_c2Column), Me.dtIMP_044.PlusvAut_daAltA_c2Column.ColumnName, False)
            End Get

            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_044.PlusvAut_daAltA_c2Column), Value, Me.dtIMP_044.PlusvAut_daAltA_c2Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property PlusvAut_daAltA_c2(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_044.PlusvAut_daAltA_c2Column), Me.dtIMP_044.PlusvAut_daAltA_c2Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property PlusvRamoAz_c1() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_044.PlusvRamoAz_c1Column), Me.dtIMP_044.PlusvRamoAz_c1Column.ColumnName, False)
            End Get

            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_044.PlusvRamoAz_c1Column), Value, Me.dtIMP_044.PlusvRamoAz_c1Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property PlusvRamoAz_c1(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_044.PlusvRamoAz_c1Column), Me.dtIMP_044.PlusvRamoAz_c1Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property PlusvNoRateizz_c1() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_044.PlusvNoRateizz_c1Column), Me.dtIMP_044.PlusvNoRateizz_c1Column.ColumnName, False)
            End Get

            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_044.PlusvNoRateizz_c1Column), Value, Me.dtIMP_044.PlusvNoRateizz_c1Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property PlusvNoRateizz_c1(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_044.PlusvNoRateizz_c1Column), Me.dtIMP_044.PlusvNoRateizz_c1Column.ColumnName, bolNegative)
            End Get

        End Property

        Public Property PlusvNoRateizz_c2() As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_044.PlusvNoRateizz_c2Column), Me.dtIMP_044.PlusvNoRateizz_c2Column.ColumnName, False)
            End Get

            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_044.PlusvNoRateizz_c2Column), Value, Me.dtIMP_044.PlusvNoRateizz_c2Column.ColumnName)
            End Set

        End Property

        Public ReadOnly Property PlusvNoRateizz_c2(ByVal bolNegative As Boolean) As Long

            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_044.PlusvNoRateizz_c2Column), Me.dtIMP_044.PlusvNoRateizz_c2Column.ColumnName, bolNegative)
            End Get

        End Property

    End Class '_IMP_044Row

End Class 'dsTraIMP_Dichiarazione
