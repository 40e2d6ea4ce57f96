'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<global.System.Serializable(),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_082
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Private dt750_082 As _750_082DataTable

    Public Sub New()
        Me.InitClass
    End Sub
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_082")) Is Nothing) Then
                Me.Tables.Add(New _750_082DataTable(ds.Tables("750_082")))
             End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)		
    End Sub
	
    Friend Sub InitVars()
        Me.dt750_082 = CType(Me.Tables("750_082"),_750_082DataTable)
        If (Not (Me.dt750_082) Is Nothing) Then
            Me.dt750_082.InitVars
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ds750_082"
        Me.EnforceConstraints = true
        Me.dt750_082 = New _750_082DataTable
        Me.Tables.Add(Me.dt750_082)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(objtype As Type) As Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        For Each dt As Global.System.Data.DataTable In Me.Tables
            If ([Object].Equals(dt.GetType, objtype)) Then
                Return CType(dt,Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property [_750_082]() As _750_082DataTable
        Get
            Return Me.dt750_082
        End Get
    End Property
	
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ds750_082 = CType(MyBase.Clone,ds750_082)
        cln.InitVars
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_082DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
    
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcChiavePadreDic As Global.System.Data.DataColumn
        
        Private dcChiavePadreCustom As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcCalcolo As Global.System.Data.DataColumn
        
        Private dcCodFis As Global.System.Data.DataColumn
        
        Private dcIdEst As Global.System.Data.DataColumn
        
        Private dcInvDiretto As Global.System.Data.DataColumn
        
        Private dcTipoStartUp As Global.System.Data.DataColumn
        
        Private dcTrasparenza As Global.System.Data.DataColumn
        
        Private dcInvestimento As Global.System.Data.DataColumn
        
        Private dcDetrazione As Global.System.Data.DataColumn
        
        Private dcProvenienza As Global.System.Data.DataColumn
        
        Private dcProCodFis As Global.System.Data.DataColumn
        
        Private dcProStato As Global.System.Data.DataColumn
        
        Private dcSys_NumArc As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_NumDic As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("750_082")
            Me.InitClass
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalcolo = MyBase.Columns("Calcolo")
            Me.dcCodFis = MyBase.Columns("CodFis")
            Me.dcIdEst = MyBase.Columns("IdEst")
            Me.dcInvDiretto = MyBase.Columns("InvDiretto")
            Me.dcTipoStartUp = MyBase.Columns("TipoStartUp")
            Me.dcTrasparenza = MyBase.Columns("Trasparenza")
            Me.dcInvestimento = MyBase.Columns("Investimento")
            Me.dcDetrazione = MyBase.Columns("Detrazione")
            Me.dcProvenienza = MyBase.Columns("Provenienza")
            Me.dcProCodFis = MyBase.Columns("ProCodFis")
            Me.dcProStato = MyBase.Columns("ProStato")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
        Private Sub InitClass()
            Me.dcFLAG = New Global.System.Data.DataColumn("FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New Global.System.Data.DataColumn("DatVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New Global.System.Data.DataColumn("OraVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New Global.System.Data.DataColumn("FlagEdit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadreDic = New Global.System.Data.DataColumn("ChiavePadreDic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New Global.System.Data.DataColumn("ChiavePadreCustom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New Global.System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcCalcolo = New Global.System.Data.DataColumn("Calcolo", GetType(Global.System.Int16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcolo)
            Me.dcCodFis = New Global.System.Data.DataColumn("CodFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcCodFis.MaxLength = 11
            MyBase.Columns.Add(Me.dcCodFis)
            Me.dcIdEst = New Global.System.Data.DataColumn("IdEst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcIdEst.MaxLength = 20
            MyBase.Columns.Add(Me.dcIdEst)
            Me.dcInvDiretto = New Global.System.Data.DataColumn("InvDiretto", GetType(Global.System.Int16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcInvDiretto)
            Me.dcTipoStartUp = New Global.System.Data.DataColumn("TipoStartUp", GetType(Global.System.Int16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoStartUp)
            Me.dcTrasparenza = New Global.System.Data.DataColumn("Trasparenza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcTrasparenza.MaxLength = 1
            MyBase.Columns.Add(Me.dcTrasparenza)
            Me.dcInvestimento = New Global.System.Data.DataColumn("Investimento", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcInvestimento)
            Me.dcDetrazione = New Global.System.Data.DataColumn("Detrazione", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDetrazione)
            Me.dcProvenienza = New Global.System.Data.DataColumn("Provenienza", GetType(Global.System.Int16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProvenienza)
            Me.dcProCodFis = New Global.System.Data.DataColumn("ProCodFis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcProCodFis.MaxLength = 11
            MyBase.Columns.Add(Me.dcProCodFis)
            Me.dcProStato = New Global.System.Data.DataColumn("ProStato", GetType(Global.System.Int16), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProStato)
            Me.dcSys_NumArc = New Global.System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New Global.System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New Global.System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = false
            MyBase.Columns.Add(Me.dcSys_NumDic)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Uqc750_082", New Global.System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, true))
        End Sub
        
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        Public ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        Public ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        Public ReadOnly Property CalcoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcolo
            End Get
        End Property
        
        Public ReadOnly Property CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property
        
        Public ReadOnly Property IdEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIdEst
            End Get
        End Property
        
        Public ReadOnly Property InvDirettoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInvDiretto
            End Get
        End Property
        
        Public ReadOnly Property TipoStartUpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoStartUp
            End Get
        End Property
        
        Public ReadOnly Property TrasparenzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTrasparenza
            End Get
        End Property
        
        Public ReadOnly Property InvestimentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInvestimento
            End Get
        End Property
        
        Public ReadOnly Property DetrazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDetrazione
            End Get
        End Property
        
        Public ReadOnly Property ProvenienzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienza
            End Get
        End Property
        
        Public ReadOnly Property ProCodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProCodFis
            End Get
        End Property
        
        Public ReadOnly Property ProStatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProStato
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
        
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(index As Integer) As _750_082Row
            Get
                Return CType(MyBase.Rows(index),_750_082Row)
            End Get
        End Property
		
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_082DataTable = CType(MyBase.Clone,_750_082DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_082Row() As _750_082Row
            Return CType(MyBase.NewRow,_750_082Row)
        End Function
        
        Public Sub Remove_750_082Row(row As _750_082Row)
            MyBase.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_082Row(row As _750_082Row)
            MyBase.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_082Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_082Row)
        End Function
        
        Public Function FindByKey(ChiavePadreDic As String, ChiavePadreCustom As String, ChiaveCustom As String, Sys_NumArc As String, Sys_Identity As Integer) As _750_082Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}),_750_082Row)
        End Function
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_082Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_082 As _750_082DataTable
        
        Friend Sub New(rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_082 = CType(Me.Table,_750_082DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.FLAGColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.FLAGColumn.ColumnName)
                Me(Me.dt750_082.FLAGColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.FLAGColumn)
                SetField(Of String)(temp, value, Me.dt750_082.FLAGColumn.ColumnName)
                Me(Me.dt750_082.FLAGColumn) = temp
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.DatVarColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.DatVarColumn.ColumnName)
                Me(Me.dt750_082.DatVarColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.DatVarColumn)
                SetField(Of String)(temp, value, Me.dt750_082.DatVarColumn.ColumnName)
                Me(Me.dt750_082.DatVarColumn) = temp
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.OraVarColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.OraVarColumn.ColumnName)
                Me(Me.dt750_082.OraVarColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.OraVarColumn)
                SetField(Of String)(temp, value, Me.dt750_082.OraVarColumn.ColumnName)
                Me(Me.dt750_082.OraVarColumn) = temp
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.FlagEditColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.FlagEditColumn.ColumnName)
                Me(Me.dt750_082.FlagEditColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.FlagEditColumn)
                SetField(Of String)(temp, value, Me.dt750_082.FlagEditColumn.ColumnName)
                Me(Me.dt750_082.FlagEditColumn) = temp
            End Set
        End Property
        
        Public Property ChiavePadreDic() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.ChiavePadreDicColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.ChiavePadreDicColumn.ColumnName)
                Me(Me.dt750_082.ChiavePadreDicColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.ChiavePadreDicColumn)
                SetField(Of String)(temp, value, Me.dt750_082.ChiavePadreDicColumn.ColumnName)
                Me(Me.dt750_082.ChiavePadreDicColumn) = temp
            End Set
        End Property
        
        Public Property ChiavePadreCustom() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.ChiavePadreCustomColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.ChiavePadreCustomColumn.ColumnName)
                Me(Me.dt750_082.ChiavePadreCustomColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.ChiavePadreCustomColumn)
                SetField(Of String)(temp, value, Me.dt750_082.ChiavePadreCustomColumn.ColumnName)
                Me(Me.dt750_082.ChiavePadreCustomColumn) = temp
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.ChiaveCustomColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.ChiaveCustomColumn.ColumnName)
                Me(Me.dt750_082.ChiaveCustomColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.ChiaveCustomColumn)
                SetField(Of String)(temp, value, Me.dt750_082.ChiaveCustomColumn.ColumnName)
                Me(Me.dt750_082.ChiaveCustomColumn) = temp
            End Set
        End Property
        
        Public Property Calcolo() As Short
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.CalcoloColumn)
                Dim f As Short = GetFieldShort(of Global.System.Object)(temp, Me.dt750_082.CalcoloColumn.ColumnName)
                Me(Me.dt750_082.CalcoloColumn) = temp
                Return f
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_082",value.ToString))
                Return
                End If
                Dim temp As Global.System.Object = Me(Me.dt750_082.CalcoloColumn)
                SetField(Of Short)(temp, value, Me.dt750_082.CalcoloColumn.ColumnName)
                Me(Me.dt750_082.CalcoloColumn) = temp
            End Set
        End Property
        
        Public Property CodFis() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.CodFisColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.CodFisColumn.ColumnName)
                Me(Me.dt750_082.CodFisColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.CodFisColumn)
                SetField(Of String)(temp, value, Me.dt750_082.CodFisColumn.ColumnName)
                Me(Me.dt750_082.CodFisColumn) = temp
            End Set
        End Property
        
        Public Property IdEst() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.IdEstColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.IdEstColumn.ColumnName)
                Me(Me.dt750_082.IdEstColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.IdEstColumn)
                SetField(Of String)(temp, value, Me.dt750_082.IdEstColumn.ColumnName)
                Me(Me.dt750_082.IdEstColumn) = temp
            End Set
        End Property
        
        Public Property InvDiretto() As Short
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.InvDirettoColumn)
                Dim f As Short = GetFieldShort(of Global.System.Object)(temp, Me.dt750_082.InvDirettoColumn.ColumnName)
                Me(Me.dt750_082.InvDirettoColumn) = temp
                Return f
            End Get
            Set
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna InvDiretto della tabella 750_082",value.ToString))
                Return
                End If
                Dim temp As Global.System.Object = Me(Me.dt750_082.InvDirettoColumn)
                SetField(Of Short)(temp, value, Me.dt750_082.InvDirettoColumn.ColumnName)
                Me(Me.dt750_082.InvDirettoColumn) = temp
            End Set
        End Property
        
        Public Property TipoStartUp() As Short
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.TipoStartUpColumn)
                Dim f As Short = GetFieldShort(of Global.System.Object)(temp, Me.dt750_082.TipoStartUpColumn.ColumnName)
                Me(Me.dt750_082.TipoStartUpColumn) = temp
                Return f
            End Get
            Set
                If Not "0|1|2|3|4|5".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoStartUp della tabella 750_082",value.ToString))
                Return
                End If
                Dim temp As Global.System.Object = Me(Me.dt750_082.TipoStartUpColumn)
                SetField(Of Short)(temp, value, Me.dt750_082.TipoStartUpColumn.ColumnName)
                Me(Me.dt750_082.TipoStartUpColumn) = temp
            End Set
        End Property
        
        Public Property Trasparenza() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.TrasparenzaColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.TrasparenzaColumn.ColumnName)
                Me(Me.dt750_082.TrasparenzaColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.TrasparenzaColumn)
                SetField(Of String)(temp, value, Me.dt750_082.TrasparenzaColumn.ColumnName)
                Me(Me.dt750_082.TrasparenzaColumn) = temp
            End Set
        End Property
        
        Public Property Investimento() As Long
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.InvestimentoColumn)
                Dim f As Long = GetFieldlong(of Global.System.Object)(temp, Me.dt750_082.InvestimentoColumn.ColumnName, false)
                Me(Me.dt750_082.InvestimentoColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.InvestimentoColumn)
                SetField(Of Long)(temp, value, Me.dt750_082.InvestimentoColumn.ColumnName)
                Me(Me.dt750_082.InvestimentoColumn) = temp
            End Set
        End Property
        
        Public ReadOnly Property Investimento(bolNegative As Boolean) As Long
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.InvestimentoColumn)
                Dim f As Long = GetFieldlong(of Global.System.Object)(temp, Me.dt750_082.InvestimentoColumn.ColumnName, bolNegative)
                Me(Me.dt750_082.InvestimentoColumn) = temp
                Return f
            End Get
        End Property
        
        Public Property Detrazione() As Long
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.DetrazioneColumn)
                Dim f As Long = GetFieldlong(of Global.System.Object)(temp, Me.dt750_082.DetrazioneColumn.ColumnName, false)
                Me(Me.dt750_082.DetrazioneColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.DetrazioneColumn)
                SetField(Of Long)(temp, value, Me.dt750_082.DetrazioneColumn.ColumnName)
                Me(Me.dt750_082.DetrazioneColumn) = temp
            End Set
        End Property
        
        Public ReadOnly Property Detrazione(bolNegative As Boolean) As Long
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.DetrazioneColumn)
                Dim f As Long = GetFieldlong(of Global.System.Object)(temp, Me.dt750_082.DetrazioneColumn.ColumnName, bolNegative)
                Me(Me.dt750_082.DetrazioneColumn) = temp
                Return f
            End Get
        End Property
        
        Public Property Provenienza() As Short
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.ProvenienzaColumn)
                Dim f As Short = GetFieldShort(of Global.System.Object)(temp, Me.dt750_082.ProvenienzaColumn.ColumnName)
                Me(Me.dt750_082.ProvenienzaColumn) = temp
                Return f
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_082",value.ToString))
                Return
                End If
                Dim temp As Global.System.Object = Me(Me.dt750_082.ProvenienzaColumn)
                SetField(Of Short)(temp, value, Me.dt750_082.ProvenienzaColumn.ColumnName)
                Me(Me.dt750_082.ProvenienzaColumn) = temp
            End Set
        End Property
        
        Public Property ProCodFis() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.ProCodFisColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.ProCodFisColumn.ColumnName)
                Me(Me.dt750_082.ProCodFisColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.ProCodFisColumn)
                SetField(Of String)(temp, value, Me.dt750_082.ProCodFisColumn.ColumnName)
                Me(Me.dt750_082.ProCodFisColumn) = temp
            End Set
        End Property
        
        Public Property ProStato() As Short
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.ProStatoColumn)
                Dim f As Short = GetFieldShort(of Global.System.Object)(temp, Me.dt750_082.ProStatoColumn.ColumnName)
                Me(Me.dt750_082.ProStatoColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.ProStatoColumn)
                SetField(Of Short)(temp, value, Me.dt750_082.ProStatoColumn.ColumnName)
                Me(Me.dt750_082.ProStatoColumn) = temp
            End Set
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.Sys_NumArcColumn)
                Dim f As String = GetFieldString(of Global.System.Object)(temp, Me.dt750_082.Sys_NumArcColumn.ColumnName)
                Me(Me.dt750_082.Sys_NumArcColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.Sys_NumArcColumn)
                SetField(Of String)(temp, value, Me.dt750_082.Sys_NumArcColumn.ColumnName)
                Me(Me.dt750_082.Sys_NumArcColumn) = temp
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.Sys_IdentityColumn)
                Dim f As Integer = GetFieldInt(of Global.System.Object)(temp, Me.dt750_082.Sys_IdentityColumn.ColumnName)
                Me(Me.dt750_082.Sys_IdentityColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.Sys_IdentityColumn)
                SetField(Of Integer)(temp, value, Me.dt750_082.Sys_IdentityColumn.ColumnName)
                Me(Me.dt750_082.Sys_IdentityColumn) = temp
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Dim temp As Global.System.Object = Me(Me.dt750_082.Sys_NumDicColumn)
                Dim f As Integer = GetFieldInt(of Global.System.Object)(temp, Me.dt750_082.Sys_NumDicColumn.ColumnName)
                Me(Me.dt750_082.Sys_NumDicColumn) = temp
                Return f
            End Get
            Set
                Dim temp As Global.System.Object = Me(Me.dt750_082.Sys_NumDicColumn)
                SetField(Of Integer)(temp, value, Me.dt750_082.Sys_NumDicColumn.ColumnName)
                Me(Me.dt750_082.Sys_NumDicColumn) = temp
            End Set
        End Property
    End Class
    
End Class
