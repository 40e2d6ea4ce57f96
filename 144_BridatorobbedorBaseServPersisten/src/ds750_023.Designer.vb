Option Explicit On
Option Strict Off

<System.Serializable(), System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_023
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Private dt750_023 As _750_023DataTable

    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
        If Not (strSchema Is Nothing) Then
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If Not (ds.Tables("750_023") Is Nothing) Then
                MyBase.Tables.Add(New _750_023DataTable(ds.Tables("750_023")))
            End If
            MyBase.DataSetName = ds.DataSetName
            MyBase.EnforceConstraints = ds.EnforceConstraints
            MyBase.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            InitVars()
        Else
            InitClass()
        End If
        MyBase.GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        dt750_023 = CType(Tables.Item("750_023"), _750_023DataTable)
        If Not (dt750_023 Is Nothing) Then
            dt750_023.InitVars()
        End If

    End Sub

    Private Sub InitClass()
        MyBase.DataSetName = "ds750_023"
        MyBase.EnforceConstraints = True

        dt750_023 = New _750_023DataTable()
        MyBase.Tables.Add(dt750_023)
    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim tb As DataTable
        Dim ris As Bridator.Framework.Base.Serv_DefBase.DataTableBase = Nothing

        For Each tb In MyBase.Tables
            If Object.Equals(tb.GetType(), objtype) Then
                Return tb
            End If
        Next

        Return ris
    End Function

    Public ReadOnly Property _750_023() As _750_023DataTable
        Get
            Return dt750_023
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_023 = CType(MyBase.Clone(), ds750_023)
        cln.InitVars()
        Return cln
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
     Partial Public Class _750_023DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcForzaQuadro As DataColumn
        Private dcCalc_Q As DataColumn
        Private dcQ1 As DataColumn
        Private dcPlusvCaf As DataColumn
        Private dcTotPlusv As DataColumn
        Private dcImpSosDov As DataColumn
        Private dcCredImpr As DataColumn
        Private dcImpSosVers As DataColumn
        Private dcNumMod_III As DataColumn
        Private dcQ13c1 As DataColumn
        Private dcQ13c2 As DataColumn
        Private dcQ14NumRate As DataColumn
        Private dcQ14 As DataColumn
        Private dcQ14IIRata As DataColumn
        Private dcQ14IIRataInt As DataColumn
        Private dcQ14IIRataTot As DataColumn
        Private dcQ14IIIRata As DataColumn
        Private dcQ14IIIRataInt As DataColumn
        Private dcQ14IIIRataTot As DataColumn
        Private dcQ14IVRata As DataColumn
        Private dcQ14IVRataInt As DataColumn
        Private dcQ14IVRataTot As DataColumn
        Private dcQ14VRata As DataColumn
        Private dcQ14VRataInt As DataColumn
        Private dcQ14VRataTot As DataColumn
        Private dcQ15c1 As DataColumn
        Private dcQ15c2 As DataColumn
        Private dcQ15c3 As DataColumn
        Private dcQ15c4 As DataColumn
        Private dcQ15c5 As DataColumn
        Private dcQ15c6 As DataColumn
        Private dcQ15c7 As DataColumn
        Private dcQ16c3 As DataColumn
        Private dcQ16c4 As DataColumn
        Private dcQ16c5 As DataColumn
        Private dcQ16c6 As DataColumn
        Private dcQ16c7 As DataColumn
        Private dcQ17c1 As DataColumn
        Private dcQ17c2 As DataColumn
        Private dcQ17c3 As DataColumn
        Private dcQ17c4 As DataColumn
        Private dcQ17c5 As DataColumn
        Private dcQ17c6 As DataColumn
        Private dcQ17c7 As DataColumn
        Private dcQ18c1 As DataColumn
        Private dcQ18c2 As DataColumn
        Private dcQ18c3 As DataColumn
        Private dcQ18ImpSost As DataColumn
        Private dcQ18ImpSostPrec As DataColumn
        Private dcQ19 As DataColumn
        Private dcQ19IIRata As DataColumn
        Private dcQ19IIRataInt As DataColumn
        Private dcQ19IIRataTot As DataColumn
        Private dcQ19IIIRata As DataColumn
        Private dcQ19IIIRataInt As DataColumn
        Private dcQ19IIIRataTot As DataColumn
        Private dcQ21c1 As DataColumn
        Private dcQ21c2 As DataColumn
        Private dcQ21c3 As DataColumn
        Private dcQ21c4 As DataColumn
        Private dcQ21c5 As DataColumn
        Private dcQ22c1 As DataColumn
        Private dcQ22c2 As DataColumn
        Private dcQ22c3 As DataColumn
        Private dcQ22c5 As DataColumn
        Private dcQ23 As DataColumn
        Private dcQ24 As DataColumn
        Private dcQ24IIRata As DataColumn
        Private dcQ24IIRataInt As DataColumn
        Private dcQ24IIRataTot As DataColumn
        Private dcQ24IIIRata As DataColumn
        Private dcQ24IIIRataInt As DataColumn
        Private dcQ24IIIRataTot As DataColumn
        Private dcQ25c1 As DataColumn
        Private dcQ25c2 As DataColumn
        Private dcQ25c3 As DataColumn
        Private dcQ25c4 As DataColumn
        Private dcQ25c5 As DataColumn
        Private dcQ25c6 As DataColumn
        Private dcNumMod_VIB As DataColumn
        Private dcTotImpVI_Ires As DataColumn
        Private dcTotImpVI_Irap As DataColumn
        Private dcQ28MaggValRed As DataColumn
        Private dcQ28MaggValIrap As DataColumn
        Private dcQ28AliqIrap As DataColumn
        Private dcQ28ImpIrap As DataColumn
        Private dcQ28AliqMaggIrap As DataColumn
        Private dcQ28ImpMaggIrap As DataColumn
        Private dcQ28Tot As DataColumn
        Private dcQ49Redd As DataColumn
        Private dcQ49Imposta As DataColumn
        Private dcQ49EccPrec As DataColumn
        Private dcQ49EccF24 As DataColumn
        Private dcQ49IAccdovuto As DataColumn
        Private dcQ49IAccver As DataColumn
        Private dcQ49IIAccdovuto As DataColumn
        Private dcQ49IIAccver As DataColumn
        Private dcQ49Acconto As DataColumn
        Private dcQ49ImpDeb As DataColumn
        Private dcQ49ImpCre As DataColumn
        Private dcNumMod_XIX As DataColumn
        Private dcQ69ImpCod1 As DataColumn
        Private dcProventiNoleggio As DataColumn
        Private dcImpostaNoleggio As DataColumn
        Private dcQ94ValNor As DataColumn
        Private dcQ94CosFis As DataColumn
        Private dcQ94Differ As DataColumn
        Private dcQ95ValNor As DataColumn
        Private dcQ95CosFis As DataColumn
        Private dcQ95Differ As DataColumn
        Private dcQ96Impon As DataColumn
        Private dcQ96SocNoOp As DataColumn
        Private dcQ96ImpSos As DataColumn
        Private dcQ97Impon As DataColumn
        Private dcQ97ImpSos As DataColumn
        Private dcDataScad As DataColumn
        Private dcQ98UtilieRis As DataColumn
        Private dcQ98ImpSost As DataColumn
        Private dcQ110ValMagg As DataColumn
        Private dcQ110Imp As DataColumn
        Private dcQ110Aliq As DataColumn
        Private dcQ111ValMagg As DataColumn
        Private dcQ111ValElim As DataColumn
        Private dcQ111Diff As DataColumn
        Private dcQ111Imp As DataColumn
        Private dcQ112ValIscr As DataColumn
        Private dcQ112Imp As DataColumn
        Private dcQ112ImpDaVers As DataColumn
        Private dcQ112IRataDaVers As DataColumn
        Private dcQ112IIRataDaVers As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        Friend Sub New()
            MyBase.New("750_023")
            InitClass()
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub


        Friend Sub InitVars()
            dcFLAG = Columns("FLAG")
            dcDatVar = Columns("DatVar")
            dcOraVar = Columns("OraVar")
            dcFlagEdit = Columns("FlagEdit")
            dcChiavePadre = Columns("ChiavePadre")
            dcChiaveCustom = Columns("ChiaveCustom")
            dcForzaQuadro = Columns("ForzaQuadro")
            dcCalc_Q = Columns("Calc_Q")
            dcQ1 = Columns("Q1")
            dcPlusvCaf = Columns("PlusvCaf")
            dcTotPlusv = Columns("TotPlusv")
            dcImpSosDov = Columns("ImpSosDov")
            dcCredImpr = Columns("CredImpr")
            dcImpSosVers = Columns("ImpSosVers")
            dcNumMod_III = Columns("NumMod_III")
            dcQ13c1 = Columns("Q13c1")
            dcQ13c2 = Columns("Q13c2")
            dcQ14NumRate = Columns("Q14NumRate")
            dcQ14 = Columns("Q14")
            dcQ14IIRata = Columns("Q14IIRata")
            dcQ14IIRataInt = Columns("Q14IIRataInt")
            dcQ14IIRataTot = Columns("Q14IIRataTot")
            dcQ14IIIRata = Columns("Q14IIIRata")
            dcQ14IIIRataInt = Columns("Q14IIIRataInt")
            dcQ14IIIRataTot = Columns("Q14IIIRataTot")
            dcQ14IVRata = Columns("Q14IVRata")
            dcQ14IVRataInt = Columns("Q14IVRataInt")
            dcQ14IVRataTot = Columns("Q14IVRataTot")
            dcQ14VRata = Columns("Q14VRata")
            dcQ14VRataInt = Columns("Q14VRataInt")
            dcQ14VRataTot = Columns("Q14VRataTot")
            dcQ15c1 = Columns("Q15c1")
            dcQ15c2 = Columns("Q15c2")
            dcQ15c3 = Columns("Q15c3")
            dcQ15c4 = Columns("Q15c4")
            dcQ15c5 = Columns("Q15c5")
            dcQ15c6 = Columns("Q15c6")
            dcQ15c7 = Columns("Q15c7")
            dcQ16c3 = Columns("Q16c3")
            dcQ16c4 = Columns("Q16c4")
            dcQ16c5 = Columns("Q16c5")
            dcQ16c6 = Columns("Q16c6")
            dcQ16c7 = Columns("Q16c7")
            dcQ17c1 = Columns("Q17c1")
            dcQ17c2 = Columns("Q17c2")
            dcQ17c3 = Columns("Q17c3")
            dcQ17c4 = Columns("Q17c4")
            dcQ17c5 = Columns("Q17c5")
            dcQ17c6 = Columns("Q17c6")
            dcQ17c7 = Columns("Q17c7")
            dcQ18c1 = Columns("Q18c1")
            dcQ18c2 = Columns("Q18c2")
            dcQ18c3 = Columns("Q18c3")
            dcQ18ImpSost = Columns("Q18ImpSost")
            dcQ18ImpSostPrec = Columns("Q18ImpSostPrec")
            dcQ19 = Columns("Q19")
            dcQ19IIRata = Columns("Q19IIRata")
            dcQ19IIRataInt = Columns("Q19IIRataInt")
            dcQ19IIRataTot = Columns("Q19IIRataTot")
            dcQ19IIIRata = Columns("Q19IIIRata")
            dcQ19IIIRataInt = Columns("Q19IIIRataInt")
            dcQ19IIIRataTot = Columns("Q19IIIRataTot")
            dcQ21c1 = Columns("Q21c1")
            dcQ21c2 = Columns("Q21c2")
            dcQ21c3 = Columns("Q21c3")
            dcQ21c4 = Columns("Q21c4")
            dcQ21c5 = Columns("Q21c5")
            dcQ22c1 = Columns("Q22c1")
            dcQ22c2 = Columns("Q22c2")
            dcQ22c3 = Columns("Q22c3")
            dcQ22c5 = Columns("Q22c5")
            dcQ23 = Columns("Q23")
            dcQ24 = Columns("Q24")
            dcQ24IIRata = Columns("Q24IIRata")
            dcQ24IIRataInt = Columns("Q24IIRataInt")
            dcQ24IIRataTot = Columns("Q24IIRataTot")
            dcQ24IIIRata = Columns("Q24IIIRata")
            dcQ24IIIRataInt = Columns("Q24IIIRataInt")
            dcQ24IIIRataTot = Columns("Q24IIIRataTot")
            dcQ25c1 = Columns("Q25c1")
            dcQ25c2 = Columns("Q25c2")
            dcQ25c3 = Columns("Q25c3")
            dcQ25c4 = Columns("Q25c4")
            dcQ25c5 = Columns("Q25c5")
            dcQ25c6 = Columns("Q25c6")
            dcNumMod_VIB = Columns("NumMod_VIB")
            dcTotImpVI_Ires = Columns("TotImpVI_Ires")
            dcTotImpVI_Irap = Columns("TotImpVI_Irap")
            dcQ28MaggValRed = Columns("Q28MaggValRed")
            dcQ28MaggValIrap = Columns("Q28MaggValIrap")
            dcQ28AliqIrap = Columns("Q28AliqIrap")
            dcQ28ImpIrap = Columns("Q28ImpIrap")
            dcQ28AliqMaggIrap = Columns("Q28AliqMaggIrap")
            dcQ28ImpMaggIrap = Columns("Q28ImpMaggIrap")
            dcQ28Tot = Columns("Q28Tot")
            dcQ49Redd = Columns("Q49Redd")
            dcQ49Imposta = Columns("Q49Imposta")
            dcQ49EccPrec = Columns("Q49EccPrec")
            dcQ49EccF24 = Columns("Q49EccF24")
            dcQ49IAccdovuto = Columns("Q49IAccdovuto")
            dcQ49IAccver = Columns("Q49IAccver")
            dcQ49IIAccdovuto = Columns("Q49IIAccdovuto")
            dcQ49IIAccver = Columns("Q49IIAccver")
            dcQ49Acconto = Columns("Q49Acconto")
            dcQ49ImpDeb = Columns("Q49ImpDeb")
            dcQ49ImpCre = Columns("Q49ImpCre")
            dcNumMod_XIX = Columns("NumMod_XIX")
            dcQ69ImpCod1 = Columns("Q69ImpCod1")
            dcProventiNoleggio = Columns("ProventiNoleggio")
            dcImpostaNoleggio = Columns("ImpostaNoleggio")
            dcQ94ValNor = Columns("Q94ValNor")
            dcQ94CosFis = Columns("Q94CosFis")
            dcQ94Differ = Columns("Q94Differ")
            dcQ95ValNor = Columns("Q95ValNor")
            dcQ95CosFis = Columns("Q95CosFis")
            dcQ95Differ = Columns("Q95Differ")
            dcQ96Impon = Columns("Q96Impon")
            dcQ96SocNoOp = Columns("Q96SocNoOp")
            dcQ96ImpSos = Columns("Q96ImpSos")
            dcQ97Impon = Columns("Q97Impon")
            dcQ97ImpSos = Columns("Q97ImpSos")
            dcDataScad = Columns("DataScad")
            dcQ98UtilieRis = Columns("Q98UtilieRis")
            dcQ98ImpSost = Columns("Q98ImpSost")
            dcQ110ValMagg = Columns("Q110ValMagg")
            dcQ110Imp = Columns("Q110Imp")
            dcQ110Aliq = Columns("Q110Aliq")
            dcQ111ValMagg = Columns("Q111ValMagg")
            dcQ111ValElim = Columns("Q111ValElim")
            dcQ111Diff = Columns("Q111Diff")
            dcQ111Imp = Columns("Q111Imp")
            dcQ112ValIscr = Columns("Q112ValIscr")
            dcQ112Imp = Columns("Q112Imp")
            dcQ112ImpDaVers = Columns("Q112ImpDaVers")
            dcQ112IRataDaVers = Columns("Q112IRataDaVers")
            dcQ112IIRataDaVers = Columns("Q112IIRataDaVers")
            dcSys_NumArc = Columns("Sys_NumArc")
            dcSys_Identity = Columns("Sys_Identity")
            dcSys_NumDic = Columns("Sys_NumDic")
        End Sub

    End Class
End Class

Partial Public Class ds750_023
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_023Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_023 As _750_023DataTable
        
        '''<summary>
        '''Represents the property of the DataTable column 'ProventiNoleggio'.
        '''</summary>
        Public Property ProventiNoleggio() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.ProventiNoleggioColumn), Me.dt750_023.ProventiNoleggioColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.ProventiNoleggioColumn), value, Me.dt750_023.ProventiNoleggioColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'ProventiNoleggio'.
        '''</summary>
        Public ReadOnly Property ProventiNoleggio(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.ProventiNoleggioColumn), Me.dt750_023.ProventiNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'ImpostaNoleggio'.
        '''</summary>
        Public Property ImpostaNoleggio() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.ImpostaNoleggioColumn), Me.dt750_023.ImpostaNoleggioColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.ImpostaNoleggioColumn), value, Me.dt750_023.ImpostaNoleggioColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'ImpostaNoleggio'.
        '''</summary>
        Public ReadOnly Property ImpostaNoleggio(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.ImpostaNoleggioColumn), Me.dt750_023.ImpostaNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94ValNor'.
        '''</summary>
        Public Property Q94ValNor() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94ValNorColumn), Me.dt750_023.Q94ValNorColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q94ValNorColumn), value, Me.dt750_023.Q94ValNorColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94ValNor'.
        '''</summary>
        Public ReadOnly Property Q94ValNor(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94ValNorColumn), Me.dt750_023.Q94ValNorColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94CosFis'.
        '''</summary>
        Public Property Q94CosFis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94CosFisColumn), Me.dt750_023.Q94CosFisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q94CosFisColumn), value, Me.dt750_023.Q94CosFisColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94CosFis'.
        '''</summary>
        Public ReadOnly Property Q94CosFis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94CosFisColumn), Me.dt750_023.Q94CosFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94Differ'.
        '''</summary>
        Public Property Q94Differ() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94DifferColumn), Me.dt750_023.Q94DifferColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q94DifferColumn), value, Me.dt750_023.Q94DifferColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q94Differ'.
        '''</summary>
        Public ReadOnly Property Q94Differ(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q94DifferColumn), Me.dt750_023.Q94DifferColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95ValNor'.
        '''</summary>
        Public Property Q95ValNor() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95ValNorColumn), Me.dt750_023.Q95ValNorColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q95ValNorColumn), value, Me.dt750_023.Q95ValNorColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95ValNor'.
        '''</summary>
        Public ReadOnly Property Q95ValNor(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95ValNorColumn), Me.dt750_023.Q95ValNorColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95CosFis'.
        '''</summary>
        Public Property Q95CosFis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95CosFisColumn), Me.dt750_023.Q95CosFisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q95CosFisColumn), value, Me.dt750_023.Q95CosFisColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95CosFis'.
        '''</summary>
        Public ReadOnly Property Q95CosFis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95CosFisColumn), Me.dt750_023.Q95CosFisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95Differ'.
        '''</summary>
        Public Property Q95Differ() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95DifferColumn), Me.dt750_023.Q95DifferColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q95DifferColumn), value, Me.dt750_023.Q95DifferColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q95Differ'.
        '''</summary>
        Public ReadOnly Property Q95Differ(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q95DifferColumn), Me.dt750_023.Q95DifferColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q96Impon'.
        '''</summary>
        Public Property Q96Impon() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q96ImponColumn), Me.dt750_023.Q96ImponColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q96ImponColumn), value, Me.dt750_023.Q96ImponColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q96Impon'.
        '''</summary>
        Public ReadOnly Property Q96Impon(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q96ImponColumn), Me.dt750_023.Q96ImponColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q96SocNoOp'.
        '''</summary>
        Public Property Q96SocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_023.Q96SocNoOpColumn), Me.dt750_023.Q96SocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q96SocNoOpColumn), value, Me.dt750_023.Q96SocNoOpColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q96ImpSos'.
        '''</summary>
        Public Property Q96ImpSos() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q96ImpSosColumn), Me.dt750_023.Q96ImpSosColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q96ImpSosColumn), value, Me.dt750_023.Q96ImpSosColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q96ImpSos'.
        '''</summary>
        Public ReadOnly Property Q96ImpSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q96ImpSosColumn), Me.dt750_023.Q96ImpSosColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q97Impon'.
        '''</summary>
        Public Property Q97Impon() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q97ImponColumn), Me.dt750_023.Q97ImponColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q97ImponColumn), value, Me.dt750_023.Q97ImponColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q97Impon'.
        '''</summary>
        Public ReadOnly Property Q97Impon(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q97ImponColumn), Me.dt750_023.Q97ImponColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q97ImpSos'.
        '''</summary>
        Public Property Q97ImpSos() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q97ImpSosColumn), Me.dt750_023.Q97ImpSosColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q97ImpSosColumn), value, Me.dt750_023.Q97ImpSosColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q97ImpSos'.
        '''</summary>
        Public ReadOnly Property Q97ImpSos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q97ImpSosColumn), Me.dt750_023.Q97ImpSosColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'DataScad'.
        '''</summary>
        Public Property DataScad() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_023.DataScadColumn), Me.dt750_023.DataScadColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.DataScadColumn), value, Me.dt750_023.DataScadColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q98UtilieRis'.
        '''</summary>
        Public Property Q98UtilieRis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q98UtilieRisColumn), Me.dt750_023.Q98UtilieRisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q98UtilieRisColumn), value, Me.dt750_023.Q98UtilieRisColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q98UtilieRis'.
        '''</summary>
        Public ReadOnly Property Q98UtilieRis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q98UtilieRisColumn), Me.dt750_023.Q98UtilieRisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q98ImpSost'.
        '''</summary>
        Public Property Q98ImpSost() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q98ImpSostColumn), Me.dt750_023.Q98ImpSostColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q98ImpSostColumn), value, Me.dt750_023.Q98ImpSostColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q98ImpSost'.
        '''</summary>
        Public ReadOnly Property Q98ImpSost(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q98ImpSostColumn), Me.dt750_023.Q98ImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110ValMagg'.
        '''</summary>
        Public Property Q110ValMagg() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q110ValMaggColumn), Me.dt750_023.Q110ValMaggColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q110ValMaggColumn), value, Me.dt750_023.Q110ValMaggColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110ValMagg'.
        '''</summary>
        Public ReadOnly Property Q110ValMagg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q110ValMaggColumn), Me.dt750_023.Q110ValMaggColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110Imp'.
        '''</summary>
        Public Property Q110Imp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q110ImpColumn), Me.dt750_023.Q110ImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q110ImpColumn), value, Me.dt750_023.Q110ImpColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110Imp'.
        '''</summary>
        Public ReadOnly Property Q110Imp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q110ImpColumn), Me.dt750_023.Q110ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110Aliq'.
        '''</summary>
        Public Property Q110Aliq() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q110AliqColumn), Me.dt750_023.Q110AliqColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q110AliqColumn), value, Me.dt750_023.Q110AliqColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q110Aliq'.
        '''</summary>
        Public ReadOnly Property Q110Aliq(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q110AliqColumn), Me.dt750_023.Q110AliqColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111ValMagg'.
        '''</summary>
        Public Property Q111ValMagg() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ValMaggColumn), Me.dt750_023.Q111ValMaggColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q111ValMaggColumn), value, Me.dt750_023.Q111ValMaggColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111ValMagg'.
        '''</summary>
        Public ReadOnly Property Q111ValMagg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ValMaggColumn), Me.dt750_023.Q111ValMaggColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111ValElim'.
        '''</summary>
        Public Property Q111ValElim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ValElimColumn), Me.dt750_023.Q111ValElimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q111ValElimColumn), value, Me.dt750_023.Q111ValElimColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111ValElim'.
        '''</summary>
        Public ReadOnly Property Q111ValElim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ValElimColumn), Me.dt750_023.Q111ValElimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111Diff'.
        '''</summary>
        Public Property Q111Diff() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111DiffColumn), Me.dt750_023.Q111DiffColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q111DiffColumn), value, Me.dt750_023.Q111DiffColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111Diff'.
        '''</summary>
        Public ReadOnly Property Q111Diff(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111DiffColumn), Me.dt750_023.Q111DiffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111Imp'.
        '''</summary>
        Public Property Q111Imp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ImpColumn), Me.dt750_023.Q111ImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q111ImpColumn), value, Me.dt750_023.Q111ImpColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Represents the property of the DataTable column 'Q111Imp'.
        '''</summary>
        Public ReadOnly Property Q111Imp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q111ImpColumn), Me.dt750_023.Q111ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

Partial Public Class ds750_023
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_023Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Q112ValIscr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ValIscrColumn), Me.dt750_023.Q112ValIscrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q112ValIscrColumn), value, Me.dt750_023.Q112ValIscrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q112ValIscr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ValIscrColumn), Me.dt750_023.Q112ValIscrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q112Imp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ImpColumn), Me.dt750_023.Q112ImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q112ImpColumn), value, Me.dt750_023.Q112ImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q112Imp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ImpColumn), Me.dt750_023.Q112ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q112ImpDaVers() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ImpDaVersColumn), Me.dt750_023.Q112ImpDaVersColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q112ImpDaVersColumn), value, Me.dt750_023.Q112ImpDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q112ImpDaVers(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q112ImpDaVersColumn), Me.dt750_023.Q112ImpDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q112IRataDaVers() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q112IRataDaVersColumn), Me.dt750_023.Q112IRataDaVersColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q112IRataDaVersColumn), value, Me.dt750_023.Q112IRataDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q112IRataDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q112IRataDaVersColumn), Me.dt750_023.Q112IRataDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q112IIRataDaVers() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q112IIRataDaVersColumn), Me.dt750_023.Q112IIRataDaVersColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Q112IIRataDaVersColumn), value, Me.dt750_023.Q112IIRataDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q112IIRataDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q112IIRataDaVersColumn), Me.dt750_023.Q112IIRataDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_023.Sys_NumArcColumn), Me.dt750_023.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Sys_NumArcColumn), value, Me.dt750_023.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_023.Sys_IdentityColumn), Me.dt750_023.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Sys_IdentityColumn), value, Me.dt750_023.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_023.Sys_NumDicColumn), Me.dt750_023.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_023.Sys_NumDicColumn), value, Me.dt750_023.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
