Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property PrResAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmm
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmm
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmm
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmm
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmm
            End Get
        End Property
        
        Public ReadOnly Property CodFisLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisLiq
            End Get
        End Property
        
        Public ReadOnly Property CodComResLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResLiq
            End Get
        End Property
        
        Public ReadOnly Property ComResLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResLiq
            End Get
        End Property
        
        Public ReadOnly Property PrResLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResLiq
            End Get
        End Property
        
        Public ReadOnly Property CapResLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResLiq
            End Get
        End Property
        
        Public ReadOnly Property IndResLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResLiq
            End Get
        End Property
        
        Public ReadOnly Property TelefonoLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoLiq
            End Get
        End Property
        
        Public ReadOnly Property EMailLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailLiq
            End Get
        End Property
        
        Public ReadOnly Property CodFisColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CodComResColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property ComResColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property PrResColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CapResColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property IndResColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property EMailColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CodFisColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CodComResColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property ComResColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property PrResColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CapResColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property IndResColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property EMailColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CodFisColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CodComResColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property ComResColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property PrResColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CapResColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property IndResColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property EMailColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CodFisColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CodComResColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property ComResColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property PrResColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CapResColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property IndResColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property EMailColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CodFisColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CodComResColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property ComResColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property PrResColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CapResColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property IndResColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property EMailColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CodFisPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisPres
            End Get
        End Property
        
        Public ReadOnly Property CodComResPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResPres
            End Get
        End Property
        
        Public ReadOnly Property ComResPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResPres
            End Get
        End Property
        
        Public ReadOnly Property PrResPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResPres
            End Get
        End Property
        
        Public ReadOnly Property CapResPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResPres
            End Get
        End Property
        
        Public ReadOnly Property IndResPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResPres
            End Get
        End Property
        
        Public ReadOnly Property TelefonoPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoPres
            End Get
        End Property
        
        Public ReadOnly Property EMailPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailPres
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CodFisPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisPresDir
            End Get
        End Property
        
        Public ReadOnly Property CodComResPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResPresDir
            End Get
        End Property
        
        Public ReadOnly Property ComResPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResPresDir
            End Get
        End Property
        
        Public ReadOnly Property PrResPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResPresDir
            End Get
        End Property
        
        Public ReadOnly Property CapResPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResPresDir
            End Get
        End Property
        
        Public ReadOnly Property IndResPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResPresDir
            End Get
        End Property
        
        Public ReadOnly Property TelefonoPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoPresDir
            End Get
        End Property
        
        Public ReadOnly Property EMailPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailPresDir
            End Get
        End Property
        
        Public ReadOnly Property CodFisPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisPresDel
            End Get
        End Property
        
        Public ReadOnly Property CodComResPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResPresDel
            End Get
        End Property
        
        Public ReadOnly Property ComResPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResPresDel
            End Get
        End Property
        
        Public ReadOnly Property PrResPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResPresDel
            End Get
        End Property
        
        Public ReadOnly Property CapResPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResPresDel
            End Get
        End Property
        
        Public ReadOnly Property IndResPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResPresDel
            End Get
        End Property
        
        Public ReadOnly Property TelefonoPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoPresDel
            End Get
        End Property
        
        Public ReadOnly Property EMailPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailPresDel
            End Get
        End Property
        
        Public ReadOnly Property InsManProfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInsManProf
            End Get
        End Property
        
        Public ReadOnly Property DataUltimoPeriodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDataUltimoPeriodo
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _BIL_001Row
            Get
                Return CType(Me.Rows(index),_BIL_001Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _BIL_001DataTable = CType(MyBase.Clone,_BIL_001DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_BIL_001Row() As _BIL_001Row
            Return CType(Me.NewRow,_BIL_001Row)
        End Function
        
        Public Sub Remove_BIL_001Row(ByVal row As _BIL_001Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_BIL_001Row(ByVal row As _BIL_001Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _BIL_001Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_BIL_001Row)
        End Function
        
        Public Function FindByKey(ByVal KeyDic As String) As _BIL_001Row
            Return CType(Me.Rows.Find(New Object() {KeyDic}),_BIL_001Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_001 As _BIL_001DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dtBIL_001 = CType(Me.Table,_BIL_001DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.FLAGColumn), Me.dtBIL_001.FLAGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.FLAGColumn), value, Me.dtBIL_001.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DatVarColumn), Me.dtBIL_001.DatVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.DatVarColumn), value, Me.dtBIL_001.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.OraVarColumn), Me.dtBIL_001.OraVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.OraVarColumn), value, Me.dtBIL_001.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.FlagEditColumn), Me.dtBIL_001.FlagEditColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.FlagEditColumn), value, Me.dtBIL_001.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyDic() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.KeyDicColumn), Me.dtBIL_001.KeyDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.KeyDicColumn), value, Me.dtBIL_001.KeyDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyRagSoc() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.KeyRagSocColumn), Me.dtBIL_001.KeyRagSocColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.KeyRagSocColumn), value, Me.dtBIL_001.KeyRagSocColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyCodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.KeyCodFisColumn), Me.dtBIL_001.KeyCodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.KeyCodFisColumn), value, Me.dtBIL_001.KeyCodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipoSoc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_001.TipoSocColumn), Me.dtBIL_001.TipoSocColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TipoSocColumn), value, Me.dtBIL_001.TipoSocColumn.ColumnName)
            End Set
        End Property
        
        Public Property ParIva() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ParIvaColumn), Me.dtBIL_001.ParIvaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ParIvaColumn), value, Me.dtBIL_001.ParIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisColumn), Me.dtBIL_001.CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodFisColumn), value, Me.dtBIL_001.CodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property SubIns() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.SubInsColumn), Me.dtBIL_001.SubInsColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.SubInsColumn), value, Me.dtBIL_001.SubInsColumn.ColumnName)
            End Set
        End Property
        
        Public Property Denom1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Denom1Column), Me.dtBIL_001.Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.Denom1Column), value, Me.dtBIL_001.Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler01() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Filler01Column), Me.dtBIL_001.Filler01Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.Filler01Column), value, Me.dtBIL_001.Filler01Column.ColumnName)
            End Set
        End Property
        
        Public Property ReddIrap() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_001.ReddIrapColumn), Me.dtBIL_001.ReddIrapColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ReddIrapColumn), value, Me.dtBIL_001.ReddIrapColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
