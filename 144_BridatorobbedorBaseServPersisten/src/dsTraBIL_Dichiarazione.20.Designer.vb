Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class _BIL_006DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property PerdEsCorC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC5
            End Get
        End Property
        
        Public ReadOnly Property DividendiC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC5
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC5
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC5
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC5
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC5
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC6
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC6
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC6
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC6
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC6
            End Get
        End Property
        
        Public ReadOnly Property DividendiC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC6
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC6
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC6
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC6
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC6
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC7
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC7
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC7
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC7
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC7
            End Get
        End Property
        
        Public ReadOnly Property DividendiC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC7
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC7
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC7
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC7
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC7
            End Get
        End Property
        
        Public ReadOnly Property IncludiPNConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiPNCons
            End Get
        End Property
        
        Public ReadOnly Property EscludiDGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludiDGeo
            End Get
        End Property
        
        Public ReadOnly Property EscludiDRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludiDRetro
            End Get
        End Property
        
        Public ReadOnly Property EscludiRateiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludiRatei
            End Get
        End Property
        
        Public ReadOnly Property EscludiDOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludiDOltre5
            End Get
        End Property
        
        Public ReadOnly Property BloccaPNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaPN
            End Get
        End Property
        
        Public ReadOnly Property BloccaPNAVIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaPNAVII
            End Get
        End Property
        
        Public ReadOnly Property BloccaBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaB
            End Get
        End Property
        
        Public ReadOnly Property BloccaCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaC
            End Get
        End Property
        
        Public ReadOnly Property BloccaDebAssColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaDebAss
            End Get
        End Property
        
        Public ReadOnly Property BloccaFinSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaFinSoc
            End Get
        End Property
        
        Public ReadOnly Property BloccaEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaE
            End Get
        End Property
        
        Public ReadOnly Property Q_AIXCopColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_AIXCop
            End Get
        End Property
        
        Public ReadOnly Property AIXCopAttrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXCopAttr
            End Get
        End Property
        
        Public ReadOnly Property AIXCopAltreDestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXCopAltreDest
            End Get
        End Property
        
        Public ReadOnly Property AIXCopIncreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXCopIncre
            End Get
        End Property
        
        Public ReadOnly Property AIXCopDecreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXCopDecre
            End Get
        End Property
        
        Public ReadOnly Property AIXCopRiclaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXCopRicla
            End Get
        End Property
        
        Public ReadOnly Property AVIII_UtiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAVIII_Utili
            End Get
        End Property
        
        Public ReadOnly Property AVIII_PerditeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAVIII_Perdite
            End Get
        End Property
        
        Public ReadOnly Property EntroD_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD_Flag
            End Get
        End Property
        
        Public ReadOnly Property OltreD_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD_Flag
            End Get
        End Property
        
        Public ReadOnly Property EntroDAbb_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroDAbb_Flag
            End Get
        End Property
        
        Public ReadOnly Property OltreDAbb_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreDAbb_Flag
            End Get
        End Property
        
        Public ReadOnly Property D_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_Flag
            End Get
        End Property
        
        Public ReadOnly Property AIXEse_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXEse_Flag
            End Get
        End Property
        
        Public ReadOnly Property UtileTerzi_FlaGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtileTerzi_FlaG
            End Get
        End Property
        
        Public ReadOnly Property TotDettOrigUtiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettOrigUti
            End Get
        End Property
        
        Public ReadOnly Property Q_TotDettOrigUtiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettOrigUti
            End Get
        End Property
        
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
        
        Public ReadOnly Property FondiGiusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFondiGius
            End Get
        End Property
        
        Public ReadOnly Property AltriFondiGiusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriFondiGius
            End Get
        End Property
        
        Public ReadOnly Property EditCampiPNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiPN
            End Get
        End Property
        
        Public ReadOnly Property EditCampiPNAVIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiPNAVII
            End Get
        End Property
        
        Public ReadOnly Property EditCampiBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiB
            End Get
        End Property
        
        Public ReadOnly Property EditCampiCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiC
            End Get
        End Property
        
        Public ReadOnly Property EditCampiDebAssColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiDebAss
            End Get
        End Property
        
        Public ReadOnly Property ProvenienzaPNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienzaPN
            End Get
        End Property
        
        Public ReadOnly Property ProvenienzaPNAVIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienzaPNAVII
            End Get
        End Property
        
        Public ReadOnly Property ProvenienzaBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienzaB
            End Get
        End Property
        
        Public ReadOnly Property ProvenienzaCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienzaC
            End Get
        End Property
        
        Public ReadOnly Property ProvenienzaDebAssColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienzaDebAss
            End Get
        End Property
        
        Public ReadOnly Property Q_CapSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CapSoc
            End Get
        End Property
        
        Public ReadOnly Property Q_RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_Riserve
            End Get
        End Property
        
        Public ReadOnly Property Q_RisConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_RisCons
            End Get
        End Property
        
        Public ReadOnly Property Q_DiffConvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_DiffConv
            End Get
        End Property
        
        Public ReadOnly Property Q_UtPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_UtPerd
            End Get
        End Property
        
        Public ReadOnly Property Q_UtPerdEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_UtPerdEs
            End Get
        End Property
        
        Public ReadOnly Property Blocca166Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca166
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _BIL_006Row
            Get
                Return CType(Me.Rows(index),_BIL_006Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _BIL_006DataTable = CType(MyBase.Clone,_BIL_006DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_BIL_006Row() As _BIL_006Row
            Return CType(Me.NewRow,_BIL_006Row)
        End Function
        
        Public Sub Remove_BIL_006Row(ByVal row As _BIL_006Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_BIL_006Row(ByVal row As _BIL_006Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _BIL_006Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_BIL_006Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _BIL_006Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}),_BIL_006Row)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _BIL_006Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_006 As _BIL_006DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dtBIL_006 = CType(Me.Table,_BIL_006DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.FLAGColumn), Me.dtBIL_006.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.FLAGColumn), value, Me.dtBIL_006.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DataVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.DataVarColumn), Me.dtBIL_006.DataVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.DataVarColumn), value, Me.dtBIL_006.DataVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.OraVarColumn), Me.dtBIL_006.OraVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OraVarColumn), value, Me.dtBIL_006.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.FlagEditColumn), Me.dtBIL_006.FlagEditColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.FlagEditColumn), value, Me.dtBIL_006.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.ChiavePadreColumn), Me.dtBIL_006.ChiavePadreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.ChiavePadreColumn), value, Me.dtBIL_006.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.ChiaveCustomColumn), Me.dtBIL_006.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.ChiaveCustomColumn), value, Me.dtBIL_006.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property AIXEse() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXEseColumn), Me.dtBIL_006.AIXEseColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AIXEseColumn), value, Me.dtBIL_006.AIXEseColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AIXEse(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXEseColumn), Me.dtBIL_006.AIXEseColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AIXCop() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopColumn), Me.dtBIL_006.AIXCopColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AIXCopColumn), value, Me.dtBIL_006.AIXCopColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AIXCop(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopColumn), Me.dtBIL_006.AIXCopColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AIXRipDa() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_006.AIXRipDaColumn), Me.dtBIL_006.AIXRipDaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AIXRipDaColumn), value, Me.dtBIL_006.AIXRipDaColumn.ColumnName)
            End Set
        End Property
        
        Public Property RipDifArroPN() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.RipDifArroPNColumn), Me.dtBIL_006.RipDifArroPNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RipDifArroPNColumn), value, Me.dtBIL_006.RipDifArroPNColumn.ColumnName)
            End Set
        End Property
        
        Public Property TotPass() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.TotPassColumn), Me.dtBIL_006.TotPassColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.TotPassColumn), value, Me.dtBIL_006.TotPassColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.TotPassColumn), Me.dtBIL_006.TotPassColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B2aRipDa() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_006.B2aRipDaColumn), Me.dtBIL_006.B2aRipDaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.B2aRipDaColumn), value, Me.dtBIL_006.B2aRipDaColumn.ColumnName)
            End Set
        End Property
        
        Public Property B2a() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.B2aColumn), Me.dtBIL_006.B2aColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.B2aColumn), value, Me.dtBIL_006.B2aColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B2a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.B2aColumn), Me.dtBIL_006.B2aColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B2b() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.B2bColumn), Me.dtBIL_006.B2bColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.B2bColumn), value, Me.dtBIL_006.B2bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B2b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.B2bColumn), Me.dtBIL_006.B2bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EntroDAbb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroDAbbColumn), Me.dtBIL_006.EntroDAbbColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.EntroDAbbColumn), value, Me.dtBIL_006.EntroDAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EntroDAbb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroDAbbColumn), Me.dtBIL_006.EntroDAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property OltreDAbb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreDAbbColumn), Me.dtBIL_006.OltreDAbbColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OltreDAbbColumn), value, Me.dtBIL_006.OltreDAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property OltreDAbb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreDAbbColumn), Me.dtBIL_006.OltreDAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Oltre5DAbb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5DAbbColumn), Me.dtBIL_006.Oltre5DAbbColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.Oltre5DAbbColumn), value, Me.dtBIL_006.Oltre5DAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Oltre5DAbb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5DAbbColumn), Me.dtBIL_006.Oltre5DAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RisConso() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RisConsoColumn), Me.dtBIL_006.RisConsoColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RisConsoColumn), value, Me.dtBIL_006.RisConsoColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
