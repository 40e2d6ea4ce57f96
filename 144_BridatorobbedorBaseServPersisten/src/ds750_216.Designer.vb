Imports Bridator.Framework.Base.Serv_DefBase

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_216
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Private dt750_216 As _750_216DataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub
    
    'Metodo utilizzato durante la deserializzazione
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_216")) Is Nothing) Then
                Me.Tables.Add(New _750_216DataTable(ds.Tables("750_216")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
    End Sub
        
    Friend Sub InitVars()
        Me.dt750_216 = CType(MyBase.Tables("750_216"),_750_216DataTable)
        If (Not (Me.dt750_216) Is Nothing) Then
            Me.dt750_216.InitVars
        End If
    End Sub
    
    
    Private Sub InitClass()
        Me.DataSetName = "ds750_216"
        Me.EnforceConstraints = true

        Me.dt750_216 = New _750_216DataTable
        Me.Tables.Add(Me.dt750_216)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        For Each obj As System.Data.DataTable In Tables
            If obj.GetType.Equals(objtype) Then
                Return CType(obj, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_216() As _750_216DataTable
        Get
            Return Me.dt750_216
        End Get
    End Property
    
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_216 = CType(MyBase.Clone,ds750_216)
        cln.InitVars
        Return cln
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_216DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private dcFLAG As System.Data.DataColumn
        
        Private dcDatVar As System.Data.DataColumn
        
        Private dcOraVar As System.Data.DataColumn
        
        Private dcFlagEdit As System.Data.DataColumn
        
        Private dcChiavePadre As System.Data.DataColumn
        
        Private dcAccQ As System.Data.DataColumn
        
        Private dcIAccQ As System.Data.DataColumn
        
        Private dcIIAccQ As System.Data.DataColumn
        
        Private dcRivAgr As System.Data.DataColumn
        
        Private dcRivDom As System.Data.DataColumn
        
        Private dcRivCat As System.Data.DataColumn
        
        Private dcCalcAccII As System.Data.DataColumn
        
        Private dcE_MinAccQ As System.Data.DataColumn
        
        Private dcE_MinAccQI As System.Data.DataColumn
        
        Private dcE_MinAccQII As System.Data.DataColumn
        
        Private dcE_LimRimbQ As System.Data.DataColumn
        
        Private dcE_LimAltImp As System.Data.DataColumn
        
        Private dcE_LimAcc As System.Data.DataColumn
        
        Private dcFiller04 As System.Data.DataColumn
        
        Private dcRQ1_Da As System.Data.DataColumn
        
        Private dcRQ1_A As System.Data.DataColumn
        
        Private dcRQ1_Coeff As System.Data.DataColumn
        
        Private dcRQ2_Da As System.Data.DataColumn
        
        Private dcRQ2_A As System.Data.DataColumn
        
        Private dcRQ2_Coeff As System.Data.DataColumn
        
        Private dcRQ3_Da As System.Data.DataColumn
        
        Private dcRQ3_A As System.Data.DataColumn
        
        Private dcRQ3_Coeff As System.Data.DataColumn
        
        Private dcE_LimRimbAltreImp As System.Data.DataColumn
        
        Private dcR1_RicDa As System.Data.DataColumn
        
        Private dcR1_RicA As System.Data.DataColumn
        
        Private dcR1_RicDed As System.Data.DataColumn
        
        Private dcR2_RicDa As System.Data.DataColumn
        
        Private dcR2_RicA As System.Data.DataColumn
        
        Private dcR2_RicDed As System.Data.DataColumn
        
        Private dcR3_RicDa As System.Data.DataColumn
        
        Private dcR3_RicA As System.Data.DataColumn
        
        Private dcR3_RicDed As System.Data.DataColumn
        
        Private dcR1_TonnDa As System.Data.DataColumn
        
        Private dcR1_TonnA As System.Data.DataColumn
        
        Private dcR1_TonnCoeff As System.Data.DataColumn
        
        Private dcR2_TonnDa As System.Data.DataColumn
        
        Private dcR2_TonnA As System.Data.DataColumn
        
        Private dcR2_TonnCoeff As System.Data.DataColumn
        
        Private dcR3_TonnDa As System.Data.DataColumn
        
        Private dcR3_TonnA As System.Data.DataColumn
        
        Private dcR3_TonnCoeff As System.Data.DataColumn
        
        Private dcR4_TonnDa As System.Data.DataColumn
        
        Private dcR4_TonnA As System.Data.DataColumn
        
        Private dcR4_TonnCoeff As System.Data.DataColumn
        
        Private dcRivDomAgrNOColt As System.Data.DataColumn
        
        Private dcFiller02 As System.Data.DataColumn
        
        Private dcAccIrp As System.Data.DataColumn
        
        Private dcIAccIrp As System.Data.DataColumn
        
        Private dcIIAccIrp As System.Data.DataColumn
        
        Private dcE_MinAccIrp As System.Data.DataColumn
        
        Private dcE_MinAccIrpI As System.Data.DataColumn
        
        Private dcE_MinAccIrpII As System.Data.DataColumn
        
        Private dcFiller03 As System.Data.DataColumn
        
        Private dcFiller01 As System.Data.DataColumn
        
        Private dcSys_Identity As System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("750_216")
            Me.InitClass
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub InitVars()
            Me.dcFLAG = Me.Columns("FLAG")
            Me.dcDatVar = Me.Columns("DatVar")
            Me.dcOraVar = Me.Columns("OraVar")
            Me.dcFlagEdit = Me.Columns("FlagEdit")
            Me.dcChiavePadre = Me.Columns("ChiavePadre")
            Me.dcAccQ = Me.Columns("AccQ")
            Me.dcIAccQ = Me.Columns("IAccQ")
            Me.dcIIAccQ = Me.Columns("IIAccQ")
            Me.dcRivAgr = Me.Columns("RivAgr")
            Me.dcRivDom = Me.Columns("RivDom")
            Me.dcRivCat = Me.Columns("RivCat")
            Me.dcCalcAccII = Me.Columns("CalcAccII")
            Me.dcE_MinAccQ = Me.Columns("E_MinAccQ")
            Me.dcE_MinAccQI = Me.Columns("E_MinAccQI")
            Me.dcE_MinAccQII = Me.Columns("E_MinAccQII")
            Me.dcE_LimRimbQ = Me.Columns("E_LimRimbQ")
            Me.dcE_LimAltImp = Me.Columns("E_LimAltImp")
            Me.dcE_LimAcc = Me.Columns("E_LimAcc")
            Me.dcFiller04 = Me.Columns("Filler04")
            Me.dcRQ1_Da = Me.Columns("RQ1_Da")
            Me.dcRQ1_A = Me.Columns("RQ1_A")
            Me.dcRQ1_Coeff = Me.Columns("RQ1_Coeff")
            Me.dcRQ2_Da = Me.Columns("RQ2_Da")
            Me.dcRQ2_A = Me.Columns("RQ2_A")
            Me.dcRQ2_Coeff = Me.Columns("RQ2_Coeff")
            Me.dcRQ3_Da = Me.Columns("RQ3_Da")
            Me.dcRQ3_A = Me.Columns("RQ3_A")
            Me.dcRQ3_Coeff = Me.Columns("RQ3_Coeff")
            Me.dcE_LimRimbAltreImp = Me.Columns("E_LimRimbAltreImp")
            Me.dcR1_RicDa = Me.Columns("R1_RicDa")
            Me.dcR1_RicA = Me.Columns("R1_RicA")
            Me.dcR1_RicDed = Me.Columns("R1_RicDed")
            Me.dcR2_RicDa = Me.Columns("R2_RicDa")
            Me.dcR2_RicA = Me.Columns("R2_RicA")
            Me.dcR2_RicDed = Me.Columns("R2_RicDed")
            Me.dcR3_RicDa = Me.Columns("R3_RicDa")
            Me.dcR3_RicA = Me.Columns("R3_RicA")
            Me.dcR3_RicDed = Me.Columns("R3_RicDed")
            Me.dcR1_TonnDa = Me.Columns("R1_TonnDa")
            Me.dcR1_TonnA = Me.Columns("R1_TonnA")
            Me.dcR1_TonnCoeff = Me.Columns("R1_TonnCoeff")
            Me.dcR2_TonnDa = Me.Columns("R2_TonnDa")
            Me.dcR2_TonnA = Me.Columns("R2_TonnA")
            Me.dcR2_TonnCoeff = Me.Columns("R2_TonnCoeff")
            Me.dcR3_TonnDa = Me.Columns("R3_TonnDa")
            Me.dcR3_TonnA = Me.Columns("R3_TonnA")
            Me.dcR3_TonnCoeff = Me.Columns("R3_TonnCoeff")
            Me.dcR4_TonnDa = Me.Columns("R4_TonnDa")
            Me.dcR4_TonnA = Me.Columns("R4_TonnA")
            Me.dcR4_TonnCoeff = Me.Columns("R4_TonnCoeff")
            Me.dcRivDomAgrNOColt = Me.Columns("RivDomAgrNOColt")
            Me.dcFiller02 = Me.Columns("Filler02")
            Me.dcAccIrp = Me.Columns("AccIrp")
            Me.dcIAccIrp = Me.Columns("IAccIrp")
            Me.dcIIAccIrp = Me.Columns("IIAccIrp")
            Me.dcE_MinAccIrp = Me.Columns("E_MinAccIrp")
            Me.dcE_MinAccIrpI = Me.Columns("E_MinAccIrpI")
            Me.dcE_MinAccIrpII = Me.Columns("E_MinAccIrpII")
            Me.dcFiller03 = Me.Columns("Filler03")
            Me.dcFiller01 = Me.Columns("Filler01")
            Me.dcSys_Identity = Me.Columns("Sys_Identity")

            
        End Sub
        
        Private Sub InitClass()
            Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(Me.dcFLAG)

            Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            Me.Columns.Add(Me.dcDatVar)

            Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            Me.Columns.Add(Me.dcOraVar)

            Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            Me.Columns.Add(Me.dcFlagEdit)

            Me.dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 3
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)

            Me.Columns.Add(Me.dcChiavePadre)

            Me.dcAccQ = New System.Data.DataColumn("AccQ", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAccQ)

            Me.dcIAccQ = New System.Data.DataColumn("IAccQ", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIAccQ)

            Me.dcIIAccQ = New System.Data.DataColumn("IIAccQ", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIIAccQ)

            Me.dcRivAgr = New System.Data.DataColumn("RivAgr", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRivAgr)

            Me.dcRivDom = New System.Data.DataColumn("RivDom", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRivDom)

            Me.dcRivCat = New System.Data.DataColumn("RivCat", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRivCat)

            Me.dcCalcAccII = New System.Data.DataColumn("CalcAccII", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalcAccII)

            Me.dcE_MinAccQ = New System.Data.DataColumn("E_MinAccQ", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcE_MinAccQ)

            Me.dcE_MinAccQI = New System.Data.DataColumn("E_MinAccQI", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcE_MinAccQI)

            Me.dcE_MinAccQII = New System.Data.DataColumn("E_MinAccQII", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcE_MinAccQII)

            Me.dcE_LimRimbQ = New System.Data.DataColumn("E_LimRimbQ", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcE_LimRimbQ)

            Me.dcE_LimAltImp = New System.Data.DataColumn("E_LimAltImp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcE_LimAltImp)

            Me.dcE_LimAcc = New System.Data.DataColumn("E_LimAcc", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcE_LimAcc)

            Me.dcFiller04 = New System.Data.DataColumn("Filler04", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFiller04)

            Me.dcRQ1_Da = New System.Data.DataColumn("RQ1_Da", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRQ1_Da)

            Me.dcRQ1_A = New System.Data.DataColumn("RQ1_A", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRQ1_A)

            Me.dcRQ1_Coeff = New System.Data.DataColumn("RQ1_Coeff", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRQ1_Coeff)

            Me.dcRQ2_Da = New System.Data.DataColumn("RQ2_Da", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRQ2_Da)

            Me.dcRQ2_A = New System.Data.DataColumn("RQ2_A", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRQ2_A)

            Me.dcRQ2_Coeff = New System.Data.DataColumn("RQ2_Coeff", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRQ2_Coeff)

            Me.dcRQ3_Da = New System.Data.DataColumn("RQ3_Da", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRQ3_Da)

            Me.dcRQ3_A = New System.Data.DataColumn("RQ3_A", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRQ3_A)

            Me.dcRQ3_Coeff = New System.Data.DataColumn("RQ3_Coeff", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRQ3_Coeff)

            Me.dcE_LimRimbAltreImp = New System.Data.DataColumn("E_LimRimbAltreImp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcE_LimRimbAltreImp)

            Me.dcR1_RicDa = New System.Data.DataColumn("R1_RicDa", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR1_RicDa)

            Me.dcR1_RicA = New System.Data.DataColumn("R1_RicA", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR1_RicA)

            Me.dcR1_RicDed = New System.Data.DataColumn("R1_RicDed", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR1_RicDed)

            Me.dcR2_RicDa = New System.Data.DataColumn("R2_RicDa", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR2_RicDa)

            Me.dcR2_RicA = New System.Data.DataColumn("R2_RicA", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR2_RicA)

            Me.dcR2_RicDed = New System.Data.DataColumn("R2_RicDed", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR2_RicDed)

            Me.dcR3_RicDa = New System.Data.DataColumn("R3_RicDa", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR3_RicDa)

            Me.dcR3_RicA = New System.Data.DataColumn("R3_RicA", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR3_RicA)

            Me.dcR3_RicDed = New System.Data.DataColumn("R3_RicDed", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR3_RicDed)

            Me.dcR1_TonnDa = New System.Data.DataColumn("R1_TonnDa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR1_TonnDa)

            Me.dcR1_TonnA = New System.Data.DataColumn("R1_TonnA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR1_TonnA)

            Me.dcR1_TonnCoeff = New System.Data.DataColumn("R1_TonnCoeff", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR1_TonnCoeff)

            Me.dcR2_TonnDa = New System.Data.DataColumn("R2_TonnDa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR2_TonnDa)

            Me.dcR2_TonnA = New System.Data.DataColumn("R2_TonnA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR2_TonnA)

            Me.dcR2_TonnCoeff = New System.Data.DataColumn("R2_TonnCoeff", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR2_TonnCoeff)

            Me.dcR3_TonnDa = New System.Data.DataColumn("R3_TonnDa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR3_TonnDa)

            Me.dcR3_TonnA = New System.Data.DataColumn("R3_TonnA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR3_TonnA)

            Me.dcR3_TonnCoeff = New System.Data.DataColumn("R3_TonnCoeff", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR3_TonnCoeff)

            Me.dcR4_TonnDa = New System.Data.DataColumn("R4_TonnDa", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR4_TonnDa)

            Me.dcR4_TonnA = New System.Data.DataColumn("R4_TonnA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR4_TonnA)

            Me.dcR4_TonnCoeff = New System.Data.DataColumn("R4_TonnCoeff", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcR4_TonnCoeff)

            Me.dcRivDomAgrNOColt = New System.Data.DataColumn("RivDomAgrNOColt", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRivDomAgrNOColt)

            Me.dcFiller02 = New System.Data.DataColumn("Filler02", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFiller02)

            Me.dcAccIrp = New System.Data.DataColumn("AccIrp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAccIrp)

            Me.dcIAccIrp = New System.Data.DataColumn("IAccIrp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIAccIrp)

            Me.dcIIAccIrp = New System.Data.DataColumn("IIAccIrp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIIAccIrp)

            Me.dcE_MinAccIrp = New System.Data.DataColumn("E_MinAccIrp", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcE_MinAccIrp)

            Me.dcE_MinAccIrpI = New System.Data.DataColumn("E_MinAccIrpI", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcE_MinAccIrpI)

            Me.dcE_MinAccIrpII = New System.Data.DataColumn("E_MinAccIrpII", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcE_MinAccIrpII)

            Me.dcFiller03 = New System.Data.DataColumn("Filler03", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFiller03)

            Me.dcFiller01 = New System.Data.DataColumn("Filler01", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFiller01)

            Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(Me.dcSys_Identity)

            Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_216", New System.Data.DataColumn() {Me.dcChiavePadre}, True))

        End Sub
        
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        
        Public ReadOnly Property AccQColumn() As System.Data.DataColumn
            Get
                Return Me.dcAccQ
            End Get
        End Property
        
        Public ReadOnly Property IAccQColumn() As System.Data.DataColumn
            Get
                Return Me.dcIAccQ
            End Get
        End Property
        
        Public ReadOnly Property IIAccQColumn() As System.Data.DataColumn
            Get
                Return Me.dcIIAccQ
            End Get
        End Property
        
        Public ReadOnly Property RivAgrColumn() As System.Data.DataColumn
            Get
                Return Me.dcRivAgr
            End Get
        End Property
        
        Public ReadOnly Property RivDomColumn() As System.Data.DataColumn
            Get
                Return Me.dcRivDom
            End Get
        End Property
        
        Public ReadOnly Property RivCatColumn() As System.Data.DataColumn
            Get
                Return Me.dcRivCat
            End Get
        End Property
        
        Public ReadOnly Property CalcAccIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcCalcAccII
            End Get
        End Property
        
        Public ReadOnly Property E_MinAccQColumn() As System.Data.DataColumn
            Get
                Return Me.dcE_MinAccQ
            End Get
        End Property
        
        Public ReadOnly Property E_MinAccQIColumn() As System.Data.DataColumn
            Get
                Return Me.dcE_MinAccQI
            End Get
        End Property
        
        Public ReadOnly Property E_MinAccQIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcE_MinAccQII
            End Get
        End Property
        
        Public ReadOnly Property E_LimRimbQColumn() As System.Data.DataColumn
            Get
                Return Me.dcE_LimRimbQ
            End Get
        End Property
        
        Public ReadOnly Property E_LimAltImpColumn() As System.Data.DataColumn
            Get
                Return Me.dcE_LimAltImp
            End Get
        End Property
        
        Public ReadOnly Property E_LimAccColumn() As System.Data.DataColumn
            Get
                Return Me.dcE_LimAcc
            End Get
        End Property
        
        Public ReadOnly Property Filler04Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller04
            End Get
        End Property
        
        Public ReadOnly Property RQ1_DaColumn() As System.Data.DataColumn
            Get
                Return Me.dcRQ1_Da
            End Get
        End Property
        
        Public ReadOnly Property RQ1_AColumn() As System.Data.DataColumn
            Get
                Return Me.dcRQ1_A
            End Get
        End Property
        
        Public ReadOnly Property RQ1_CoeffColumn() As System.Data.DataColumn
            Get
                Return Me.dcRQ1_Coeff
            End Get
        End Property
        
        Public ReadOnly Property RQ2_DaColumn() As System.Data.DataColumn
            Get
                Return Me.dcRQ2_Da
            End Get
        End Property
        
        Public ReadOnly Property RQ2_AColumn() As System.Data.DataColumn
            Get
                Return Me.dcRQ2_A
            End Get
        End Property
        
        Public ReadOnly Property RQ2_CoeffColumn() As System.Data.DataColumn
            Get
                Return Me.dcRQ2_Coeff
            End Get
        End Property
        
        Public ReadOnly Property RQ3_DaColumn() As System.Data.DataColumn
            Get
                Return Me.dcRQ3_Da
            End Get
        End Property
        
        Public ReadOnly Property RQ3_AColumn() As System.Data.DataColumn
            Get
                Return Me.dcRQ3_A
            End Get
        End Property
        
        Public ReadOnly Property RQ3_CoeffColumn() As System.Data.DataColumn
            Get
                Return Me.dcRQ3_Coeff
            End Get
        End Property
        
        Public ReadOnly Property E_LimRimbAltreImpColumn() As System.Data.DataColumn
            Get
                Return Me.dcE_LimRimbAltreImp
            End Get
        End Property
        
        Public ReadOnly Property R1_RicDaColumn() As System.Data.DataColumn
            Get
                Return Me.dcR1_RicDa
            End Get
        End Property
        
        Public ReadOnly Property R1_RicAColumn() As System.Data.DataColumn
            Get
                Return Me.dcR1_RicA
            End Get
        End Property
        
        Public ReadOnly Property R1_RicDedColumn() As System.Data.DataColumn
            Get
                Return Me.dcR1_RicDed
            End Get
        End Property
        
        Public ReadOnly Property R2_RicDaColumn() As System.Data.DataColumn
            Get
                Return Me.dcR2_RicDa
            End Get
        End Property
        
        Public ReadOnly Property R2_RicAColumn() As System.Data.DataColumn
            Get
                Return Me.dcR2_RicA
            End Get
        End Property
        
        Public ReadOnly Property R2_RicDedColumn() As System.Data.DataColumn
            Get
                Return Me.dcR2_RicDed
            End Get
        End Property
        
        Public ReadOnly Property R3_RicDaColumn() As System.Data.DataColumn
            Get
                Return Me.dcR3_RicDa
            End Get
        End Property
        
        Public ReadOnly Property R3_RicAColumn() As System.Data.DataColumn
            Get
                Return Me.dcR3_RicA
            End Get
        End Property
        
        Public ReadOnly Property R3_RicDedColumn() As System.Data.DataColumn
            Get
                Return Me.dcR3_RicDed
            End Get
        End Property
        
        Public ReadOnly Property R1_TonnDaColumn() As System.Data.DataColumn
            Get
                Return Me.dcR1_TonnDa
            End Get
        End Property
        
        Public ReadOnly Property R1_TonnAColumn() As System.Data.DataColumn
            Get
                Return Me.dcR1_TonnA
            End Get
        End Property
        
        Public ReadOnly Property R1_TonnCoeffColumn() As System.Data.DataColumn
            Get
                Return Me.dcR1_TonnCoeff
            End Get
        End Property
        
        Public ReadOnly Property R2_TonnDaColumn() As System.Data.DataColumn
            Get
                Return Me.dcR2_TonnDa
            End Get
        End Property
        
        Public ReadOnly Property R2_TonnAColumn() As System.Data.DataColumn
            Get
                Return Me.dcR2_TonnA
            End Get
        End Property
        
        Public ReadOnly Property R2_TonnCoeffColumn() As System.Data.DataColumn
            Get
                Return Me.dcR2_TonnCoeff
            End Get
        End Property
        
        Public ReadOnly Property R3_TonnDaColumn() As System.Data.DataColumn
            Get
                Return Me.dcR3_TonnDa
            End Get
        End Property
        
        Public ReadOnly Property R3_TonnAColumn() As System.Data.DataColumn
            Get
                Return Me.dcR3_TonnA
            End Get
        End Property
        
        Public ReadOnly Property R3_TonnCoeffColumn() As System.Data.DataColumn
            Get
                Return Me.dcR3_TonnCoeff
            End Get
        End Property
        
        Public ReadOnly Property R4_TonnDaColumn() As System.Data.DataColumn
            Get
                Return Me.dcR4_TonnDa
            End Get
        End Property
        
        Public ReadOnly Property R4_TonnAColumn() As System.Data.DataColumn
            Get
                Return Me.dcR4_TonnA
            End Get
        End Property
        
        Public ReadOnly Property R4_TonnCoeffColumn() As System.Data.DataColumn
            Get
                Return Me.dcR4_TonnCoeff
            End Get
        End Property
        
        Public ReadOnly Property RivDomAgrNOColtColumn() As System.Data.DataColumn
            Get
                Return Me.dcRivDomAgrNOColt
            End Get
        End Property
        
        Public ReadOnly Property Filler02Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller02
            End Get
        End Property
        
        Public ReadOnly Property AccIrpColumn() As System.Data.DataColumn
            Get
                Return Me.dcAccIrp
            End Get
        End Property
        
        Public ReadOnly Property IAccIrpColumn() As System.Data.DataColumn
            Get
                Return Me.dcIAccIrp
            End Get
        End Property
        
        Public ReadOnly Property IIAccIrpColumn() As System.Data.DataColumn
            Get
                Return Me.dcIIAccIrp
            End Get
        End Property
        
        Public ReadOnly Property E_MinAccIrpColumn() As System.Data.DataColumn
            Get
                Return Me.dcE_MinAccIrp
            End Get
        End Property
        
        Public ReadOnly Property E_MinAccIrpIColumn() As System.Data.DataColumn
            Get
                Return Me.dcE_MinAccIrpI
            End Get
        End Property
        
        Public ReadOnly Property E_MinAccIrpIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcE_MinAccIrpII
            End Get
        End Property
        
        Public ReadOnly Property Filler03Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller03
            End Get
        End Property
        
        Public ReadOnly Property Filler01Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller01
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_216Row
            Get
                Return CType(Me.Rows(index),_750_216Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_216DataTable = CType(MyBase.Clone,_750_216DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_216Row() As _750_216Row
            Return CType(Me.NewRow,_750_216Row)
        End Function
        
        Public Sub Remove_750_216Row(ByVal row As _750_216Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_216Row(ByVal row As _750_216Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_216Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_216Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String) As _750_216Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre}),_750_216Row)
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_216Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_216 As _750_216DataTable
        
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_216 = CType(Me.Table,_750_216DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_216.FLAGColumn), Me.dt750_216.FLAGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.FLAGColumn), value, Me.dt750_216.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_216.DatVarColumn), Me.dt750_216.DatVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.DatVarColumn), value, Me.dt750_216.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_216.OraVarColumn), Me.dt750_216.OraVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.OraVarColumn), value, Me.dt750_216.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_216.FlagEditColumn), Me.dt750_216.FlagEditColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.FlagEditColumn), value, Me.dt750_216.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_216.ChiavePadreColumn), Me.dt750_216.ChiavePadreColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.ChiavePadreColumn), value, Me.dt750_216.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property AccQ() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.AccQColumn), Me.dt750_216.AccQColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.AccQColumn), value, Me.dt750_216.AccQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.AccQColumn), Me.dt750_216.AccQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IAccQ() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.IAccQColumn), Me.dt750_216.IAccQColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.IAccQColumn), value, Me.dt750_216.IAccQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IAccQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.IAccQColumn), Me.dt750_216.IAccQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIAccQ() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.IIAccQColumn), Me.dt750_216.IIAccQColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.IIAccQColumn), value, Me.dt750_216.IIAccQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIAccQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.IIAccQColumn), Me.dt750_216.IIAccQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivAgr() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RivAgrColumn), Me.dt750_216.RivAgrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RivAgrColumn), value, Me.dt750_216.RivAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivAgr(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RivAgrColumn), Me.dt750_216.RivAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivDom() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RivDomColumn), Me.dt750_216.RivDomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RivDomColumn), value, Me.dt750_216.RivDomColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivDom(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RivDomColumn), Me.dt750_216.RivDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivCat() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RivCatColumn), Me.dt750_216.RivCatColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RivCatColumn), value, Me.dt750_216.RivCatColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivCat(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RivCatColumn), Me.dt750_216.RivCatColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CalcAccII() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_216.CalcAccIIColumn), Me.dt750_216.CalcAccIIColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CalcAccII della tabella 750_216",value.ToString))
                    Exit Property
                End If
                MyBase.SetField(Me(Me.dt750_216.CalcAccIIColumn), value, Me.dt750_216.CalcAccIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property E_MinAccQ() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccQColumn), Me.dt750_216.E_MinAccQColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.E_MinAccQColumn), value, Me.dt750_216.E_MinAccQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property E_MinAccQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccQColumn), Me.dt750_216.E_MinAccQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property E_MinAccQI() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccQIColumn), Me.dt750_216.E_MinAccQIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.E_MinAccQIColumn), value, Me.dt750_216.E_MinAccQIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property E_MinAccQI(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccQIColumn), Me.dt750_216.E_MinAccQIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property E_MinAccQII() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccQIIColumn), Me.dt750_216.E_MinAccQIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.E_MinAccQIIColumn), value, Me.dt750_216.E_MinAccQIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property E_MinAccQII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccQIIColumn), Me.dt750_216.E_MinAccQIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property E_LimRimbQ() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_LimRimbQColumn), Me.dt750_216.E_LimRimbQColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.E_LimRimbQColumn), value, Me.dt750_216.E_LimRimbQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property E_LimRimbQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_LimRimbQColumn), Me.dt750_216.E_LimRimbQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property E_LimAltImp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_LimAltImpColumn), Me.dt750_216.E_LimAltImpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.E_LimAltImpColumn), value, Me.dt750_216.E_LimAltImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property E_LimAltImp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_LimAltImpColumn), Me.dt750_216.E_LimAltImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property E_LimAcc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_LimAccColumn), Me.dt750_216.E_LimAccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.E_LimAccColumn), value, Me.dt750_216.E_LimAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property E_LimAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_LimAccColumn), Me.dt750_216.E_LimAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Filler04() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.Filler04Column), Me.dt750_216.Filler04Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.Filler04Column), value, Me.dt750_216.Filler04Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Filler04(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.Filler04Column), Me.dt750_216.Filler04Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RQ1_Da() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ1_DaColumn), Me.dt750_216.RQ1_DaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RQ1_DaColumn), value, Me.dt750_216.RQ1_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RQ1_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ1_DaColumn), Me.dt750_216.RQ1_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RQ1_A() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ1_AColumn), Me.dt750_216.RQ1_AColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RQ1_AColumn), value, Me.dt750_216.RQ1_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RQ1_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ1_AColumn), Me.dt750_216.RQ1_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RQ1_Coeff() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ1_CoeffColumn), Me.dt750_216.RQ1_CoeffColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RQ1_CoeffColumn), value, Me.dt750_216.RQ1_CoeffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RQ1_Coeff(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ1_CoeffColumn), Me.dt750_216.RQ1_CoeffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RQ2_Da() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ2_DaColumn), Me.dt750_216.RQ2_DaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RQ2_DaColumn), value, Me.dt750_216.RQ2_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RQ2_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ2_DaColumn), Me.dt750_216.RQ2_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RQ2_A() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ2_AColumn), Me.dt750_216.RQ2_AColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RQ2_AColumn), value, Me.dt750_216.RQ2_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RQ2_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ2_AColumn), Me.dt750_216.RQ2_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RQ2_Coeff() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ2_CoeffColumn), Me.dt750_216.RQ2_CoeffColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RQ2_CoeffColumn), value, Me.dt750_216.RQ2_CoeffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RQ2_Coeff(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ2_CoeffColumn), Me.dt750_216.RQ2_CoeffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RQ3_Da() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ3_DaColumn), Me.dt750_216.RQ3_DaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RQ3_DaColumn), value, Me.dt750_216.RQ3_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RQ3_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ3_DaColumn), Me.dt750_216.RQ3_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RQ3_A() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ3_AColumn), Me.dt750_216.RQ3_AColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RQ3_AColumn), value, Me.dt750_216.RQ3_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RQ3_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ3_AColumn), Me.dt750_216.RQ3_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RQ3_Coeff() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ3_CoeffColumn), Me.dt750_216.RQ3_CoeffColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RQ3_CoeffColumn), value, Me.dt750_216.RQ3_CoeffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RQ3_Coeff(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RQ3_CoeffColumn), Me.dt750_216.RQ3_CoeffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property E_LimRimbAltreImp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_LimRimbAltreImpColumn), Me.dt750_216.E_LimRimbAltreImpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.E_LimRimbAltreImpColumn), value, Me.dt750_216.E_LimRimbAltreImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property E_LimRimbAltreImp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_LimRimbAltreImpColumn), Me.dt750_216.E_LimRimbAltreImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_RicDa() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R1_RicDaColumn), Me.dt750_216.R1_RicDaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R1_RicDaColumn), value, Me.dt750_216.R1_RicDaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_RicDa(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R1_RicDaColumn), Me.dt750_216.R1_RicDaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_RicA() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R1_RicAColumn), Me.dt750_216.R1_RicAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R1_RicAColumn), value, Me.dt750_216.R1_RicAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_RicA(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R1_RicAColumn), Me.dt750_216.R1_RicAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_RicDed() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R1_RicDedColumn), Me.dt750_216.R1_RicDedColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R1_RicDedColumn), value, Me.dt750_216.R1_RicDedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_RicDed(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R1_RicDedColumn), Me.dt750_216.R1_RicDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_RicDa() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R2_RicDaColumn), Me.dt750_216.R2_RicDaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R2_RicDaColumn), value, Me.dt750_216.R2_RicDaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_RicDa(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R2_RicDaColumn), Me.dt750_216.R2_RicDaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_RicA() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R2_RicAColumn), Me.dt750_216.R2_RicAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R2_RicAColumn), value, Me.dt750_216.R2_RicAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_RicA(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R2_RicAColumn), Me.dt750_216.R2_RicAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_RicDed() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R2_RicDedColumn), Me.dt750_216.R2_RicDedColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R2_RicDedColumn), value, Me.dt750_216.R2_RicDedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_RicDed(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R2_RicDedColumn), Me.dt750_216.R2_RicDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_RicDa() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R3_RicDaColumn), Me.dt750_216.R3_RicDaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R3_RicDaColumn), value, Me.dt750_216.R3_RicDaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_RicDa(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R3_RicDaColumn), Me.dt750_216.R3_RicDaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_RicA() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R3_RicAColumn), Me.dt750_216.R3_RicAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R3_RicAColumn), value, Me.dt750_216.R3_RicAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_RicA(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R3_RicAColumn), Me.dt750_216.R3_RicAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_RicDed() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R3_RicDedColumn), Me.dt750_216.R3_RicDedColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R3_RicDedColumn), value, Me.dt750_216.R3_RicDedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_RicDed(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R3_RicDedColumn), Me.dt750_216.R3_RicDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_TonnDa() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R1_TonnDaColumn), Me.dt750_216.R1_TonnDaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R1_TonnDaColumn), value, Me.dt750_216.R1_TonnDaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_TonnDa(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R1_TonnDaColumn), Me.dt750_216.R1_TonnDaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_TonnA() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R1_TonnAColumn), Me.dt750_216.R1_TonnAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R1_TonnAColumn), value, Me.dt750_216.R1_TonnAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_TonnA(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R1_TonnAColumn), Me.dt750_216.R1_TonnAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_TonnCoeff() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R1_TonnCoeffColumn), Me.dt750_216.R1_TonnCoeffColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R1_TonnCoeffColumn), value, Me.dt750_216.R1_TonnCoeffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_TonnCoeff(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R1_TonnCoeffColumn), Me.dt750_216.R1_TonnCoeffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_TonnDa() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R2_TonnDaColumn), Me.dt750_216.R2_TonnDaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R2_TonnDaColumn), value, Me.dt750_216.R2_TonnDaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_TonnDa(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R2_TonnDaColumn), Me.dt750_216.R2_TonnDaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_TonnA() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R2_TonnAColumn), Me.dt750_216.R2_TonnAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R2_TonnAColumn), value, Me.dt750_216.R2_TonnAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_TonnA(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R2_TonnAColumn), Me.dt750_216.R2_TonnAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_TonnCoeff() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R2_TonnCoeffColumn), Me.dt750_216.R2_TonnCoeffColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R2_TonnCoeffColumn), value, Me.dt750_216.R2_TonnCoeffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_TonnCoeff(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R2_TonnCoeffColumn), Me.dt750_216.R2_TonnCoeffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_TonnDa() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R3_TonnDaColumn), Me.dt750_216.R3_TonnDaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R3_TonnDaColumn), value, Me.dt750_216.R3_TonnDaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_TonnDa(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R3_TonnDaColumn), Me.dt750_216.R3_TonnDaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_TonnA() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R3_TonnAColumn), Me.dt750_216.R3_TonnAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R3_TonnAColumn), value, Me.dt750_216.R3_TonnAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_TonnA(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R3_TonnAColumn), Me.dt750_216.R3_TonnAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_TonnCoeff() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R3_TonnCoeffColumn), Me.dt750_216.R3_TonnCoeffColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R3_TonnCoeffColumn), value, Me.dt750_216.R3_TonnCoeffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_TonnCoeff(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R3_TonnCoeffColumn), Me.dt750_216.R3_TonnCoeffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_TonnDa() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R4_TonnDaColumn), Me.dt750_216.R4_TonnDaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R4_TonnDaColumn), value, Me.dt750_216.R4_TonnDaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_TonnDa(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R4_TonnDaColumn), Me.dt750_216.R4_TonnDaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_TonnA() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R4_TonnAColumn), Me.dt750_216.R4_TonnAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R4_TonnAColumn), value, Me.dt750_216.R4_TonnAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_TonnA(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_216.R4_TonnAColumn), Me.dt750_216.R4_TonnAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_TonnCoeff() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R4_TonnCoeffColumn), Me.dt750_216.R4_TonnCoeffColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.R4_TonnCoeffColumn), value, Me.dt750_216.R4_TonnCoeffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_TonnCoeff(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.R4_TonnCoeffColumn), Me.dt750_216.R4_TonnCoeffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivDomAgrNOColt() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RivDomAgrNOColtColumn), Me.dt750_216.RivDomAgrNOColtColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.RivDomAgrNOColtColumn), value, Me.dt750_216.RivDomAgrNOColtColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivDomAgrNOColt(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.RivDomAgrNOColtColumn), Me.dt750_216.RivDomAgrNOColtColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Filler02() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.Filler02Column), Me.dt750_216.Filler02Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.Filler02Column), value, Me.dt750_216.Filler02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Filler02(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.Filler02Column), Me.dt750_216.Filler02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AccIrp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.AccIrpColumn), Me.dt750_216.AccIrpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.AccIrpColumn), value, Me.dt750_216.AccIrpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccIrp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.AccIrpColumn), Me.dt750_216.AccIrpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IAccIrp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.IAccIrpColumn), Me.dt750_216.IAccIrpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.IAccIrpColumn), value, Me.dt750_216.IAccIrpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IAccIrp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.IAccIrpColumn), Me.dt750_216.IAccIrpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIAccIrp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.IIAccIrpColumn), Me.dt750_216.IIAccIrpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.IIAccIrpColumn), value, Me.dt750_216.IIAccIrpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIAccIrp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.IIAccIrpColumn), Me.dt750_216.IIAccIrpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property E_MinAccIrp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccIrpColumn), Me.dt750_216.E_MinAccIrpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.E_MinAccIrpColumn), value, Me.dt750_216.E_MinAccIrpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property E_MinAccIrp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccIrpColumn), Me.dt750_216.E_MinAccIrpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property E_MinAccIrpI() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccIrpIColumn), Me.dt750_216.E_MinAccIrpIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.E_MinAccIrpIColumn), value, Me.dt750_216.E_MinAccIrpIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property E_MinAccIrpI(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccIrpIColumn), Me.dt750_216.E_MinAccIrpIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property E_MinAccIrpII() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccIrpIIColumn), Me.dt750_216.E_MinAccIrpIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.E_MinAccIrpIIColumn), value, Me.dt750_216.E_MinAccIrpIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property E_MinAccIrpII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.E_MinAccIrpIIColumn), Me.dt750_216.E_MinAccIrpIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Filler03() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.Filler03Column), Me.dt750_216.Filler03Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.Filler03Column), value, Me.dt750_216.Filler03Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Filler03(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.Filler03Column), Me.dt750_216.Filler03Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Filler01() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.Filler01Column), Me.dt750_216.Filler01Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.Filler01Column), value, Me.dt750_216.Filler01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Filler01(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_216.Filler01Column), Me.dt750_216.Filler01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_216.Sys_IdentityColumn), Me.dt750_216.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_216.Sys_IdentityColumn), value, Me.dt750_216.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
