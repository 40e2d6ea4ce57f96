Option Explicit On
Option Strict Off

Imports System
Imports System.Data
Imports System.Collections
Imports System.ComponentModel
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_223
	Inherits DataSetBase


    Partial Public Class _750_223DataTable
        Inherits DataTableBase
        Implements IEnumerable
        #Region "column property delcarations" 
        Public ReadOnly Property N6_E_MassimoColumn() As DataColumn
            Get
                Return dcN6_E_Massimo
            End Get
        End Property

        Public ReadOnly Property Mov_RAColumn() As DataColumn
            Get
                Return dcMov_RA
            End Get
        End Property

        Public ReadOnly Property Mov_RBColumn() As DataColumn
            Get
                Return dcMov_RB
            End Get
        End Property

        Public ReadOnly Property Mov_RHColumn() As DataColumn
            Get
                Return dcMov_RH
            End Get
        End Property

        Public ReadOnly Property Mov_RLColumn() As DataColumn
            Get
                Return dcMov_RL
            End Get
        End Property

        Public ReadOnly Property Mov_RMColumn() As DataColumn
            Get
                Return dcMov_RM
            End Get
        End Property

        Public ReadOnly Property Mov_RO_IColumn() As DataColumn
            Get
                Return dcMov_RO_I
            End Get
        End Property

        Public ReadOnly Property Mov_RO_IIColumn() As DataColumn
            Get
                Return dcMov_RO_II
            End Get
        End Property

        Public ReadOnly Property Mov_RWColumn() As DataColumn
            Get
                Return dcMov_RW
            End Get
        End Property

        Public ReadOnly Property Mov_RPColumn() As DataColumn
            Get
                Return dcMov_RP
            End Get
        End Property

        Public ReadOnly Property MovFra_RAColumn() As DataColumn
            Get
                Return dcMovFra_RA
            End Get
        End Property

        Public ReadOnly Property MovFra_RBColumn() As DataColumn
            Get
                Return dcMovFra_RB
            End Get
        End Property

        Public ReadOnly Property MovFra_RMColumn() As DataColumn
            Get
                Return dcMovFra_RM
            End Get
        End Property

        Public ReadOnly Property MovFra_RLColumn() As DataColumn
            Get
                Return dcMovFra_RL
            End Get
        End Property

        Public ReadOnly Property MovFra_RO_IColumn() As DataColumn
            Get
                Return dcMovFra_RO_I
            End Get
        End Property

        Public ReadOnly Property MovFra_RO_IIColumn() As DataColumn
            Get
                Return dcMovFra_RO_II
            End Get
        End Property

        Public ReadOnly Property MovFra_RWColumn() As DataColumn
            Get
                Return dcMovFra_RW
            End Get
        End Property

        Public ReadOnly Property MovFra_RHColumn() As DataColumn
            Get
                Return dcMovFra_RH
            End Get
        End Property

        Public ReadOnly Property MovFra_RPColumn() As DataColumn
            Get
                Return dcMovFra_RP
            End Get
        End Property

        Public ReadOnly Property Comp_ACColumn() As DataColumn
            Get
                Return dcComp_AC
            End Get
        End Property

        Public ReadOnly Property Comp_DIColumn() As DataColumn
            Get
                Return dcComp_DI
            End Get
        End Property

        Public ReadOnly Property Comp_FCColumn() As DataColumn
            Get
                Return dcComp_FC
            End Get
        End Property

        Public ReadOnly Property Comp_IQColumn() As DataColumn
            Get
                Return dcComp_IQ
            End Get
        End Property

        Public ReadOnly Property Comp_ISColumn() As DataColumn
            Get
                Return dcComp_IS
            End Get
        End Property

        Public ReadOnly Property Comp_IRColumn() As DataColumn
            Get
                Return dcComp_IR
            End Get
        End Property

        Public ReadOnly Property Comp_OPColumn() As DataColumn
            Get
                Return dcComp_OP
            End Get
        End Property

        Public ReadOnly Property Comp_RAColumn() As DataColumn
            Get
                Return dcComp_RA
            End Get
        End Property

        Public ReadOnly Property Comp_RBColumn() As DataColumn
            Get
                Return dcComp_RB
            End Get
        End Property

        Public ReadOnly Property Comp_RDColumn() As DataColumn
            Get
                Return dcComp_RD
            End Get
        End Property

        Public ReadOnly Property Comp_REColumn() As DataColumn
            Get
                Return dcComp_RE
            End Get
        End Property

        Public ReadOnly Property Comp_RFColumn() As DataColumn
            Get
                Return dcComp_RF
            End Get
        End Property

        Public ReadOnly Property Comp_RGColumn() As DataColumn
            Get
                Return dcComp_RG
            End Get
        End Property

        Public ReadOnly Property Comp_RHColumn() As DataColumn
            Get
                Return dcComp_RH
            End Get
        End Property

        Public ReadOnly Property Comp_RJColumn() As DataColumn
            Get
                Return dcComp_RJ
            End Get
        End Property

        Public ReadOnly Property Comp_RLColumn() As DataColumn
            Get
                Return dcComp_RL
            End Get
        End Property

        Public ReadOnly Property Comp_RMColumn() As DataColumn
            Get
                Return dcComp_RM
            End Get
        End Property

        Public ReadOnly Property Comp_RNColumn() As DataColumn
            Get
                Return dcComp_RN
            End Get
        End Property

        Public ReadOnly Property Comp_ROColumn() As DataColumn
            Get
                Return dcComp_RO
            End Get
        End Property

        Public ReadOnly Property Comp_RPColumn() As DataColumn
            Get
                Return dcComp_RP
            End Get
        End Property

        Public ReadOnly Property Comp_RQColumn() As DataColumn
            Get
                Return dcComp_RQ
            End Get
        End Property

        Public ReadOnly Property Comp_RSColumn() As DataColumn
            Get
                Return dcComp_RS
            End Get
        End Property

        Public ReadOnly Property Comp_RTColumn() As DataColumn
            Get
                Return dcComp_RT
            End Get
        End Property

        Public ReadOnly Property Comp_RUColumn() As DataColumn
            Get
                Return dcComp_RU
            End Get
        End Property

        Public ReadOnly Property Comp_RVColumn() As DataColumn
            Get
                Return dcComp_RV
            End Get
        End Property

        Public ReadOnly Property Comp_RWColumn() As DataColumn
            Get
                Return dcComp_RW
            End Get
        End Property

        Public ReadOnly Property Comp_RXColumn() As DataColumn
            Get
                Return dcComp_RX
            End Get
        End Property

        Public ReadOnly Property Comp_TRColumn() As DataColumn
            Get
                Return dcComp_TR
            End Get
        End Property

        Public ReadOnly Property Comp_VOColumn() As DataColumn
            Get
                Return dcComp_VO
            End Get
        End Property

        Public ReadOnly Property Comp_StudiColumn() As DataColumn
            Get
                Return dcComp_Studi
            End Get
        End Property

        Public ReadOnly Property N1_DaColumn() As DataColumn
            Get
                Return dcN1_Da
            End Get
        End Property

        Public ReadOnly Property N1_AColumn() As DataColumn
            Get
                Return dcN1_A
            End Get
        End Property

        Public ReadOnly Property N1_MinimoColumn() As DataColumn
            Get
                Return dcN1_Minimo
            End Get
        End Property

        Public ReadOnly Property N1_MassimoColumn() As DataColumn
            Get
                Return dcN1_Massimo
            End Get
        End Property

        Public ReadOnly Property N1_PerColumn() As DataColumn
            Get
                Return dcN1_Per
            End Get
        End Property

        Public ReadOnly Property N2_DaColumn() As DataColumn
            Get
                Return dcN2_Da
            End Get
        End Property

        Public ReadOnly Property N2_AColumn() As DataColumn
            Get
                Return dcN2_A
            End Get
        End Property

        Public ReadOnly Property N2_MinimoColumn() As DataColumn
            Get
                Return dcN2_Minimo
            End Get
        End Property

        Public ReadOnly Property N2_MassimoColumn() As DataColumn
            Get
                Return dcN2_Massimo
            End Get
        End Property

        Public ReadOnly Property N2_PerColumn() As DataColumn
            Get
                Return dcN2_Per
            End Get
        End Property

        Public ReadOnly Property N3_DaColumn() As DataColumn
            Get
                Return dcN3_Da
            End Get
        End Property

        Public ReadOnly Property N3_AColumn() As DataColumn
            Get
                Return dcN3_A
            End Get
        End Property

        Public ReadOnly Property N3_MinimoColumn() As DataColumn
            Get
                Return dcN3_Minimo
            End Get
        End Property

        Public ReadOnly Property N3_MassimoColumn() As DataColumn
            Get
                Return dcN3_Massimo
            End Get
        End Property

        Public ReadOnly Property N3_PerColumn() As DataColumn
            Get
                Return dcN3_Per
            End Get
        End Property

        Public ReadOnly Property N4_DaColumn() As DataColumn
            Get
                Return dcN4_Da
            End Get
        End Property

        Public ReadOnly Property N4_AColumn() As DataColumn
            Get
                Return dcN4_A
            End Get
        End Property

        Public ReadOnly Property N4_MinimoColumn() As DataColumn
            Get
                Return dcN4_Minimo
            End Get
        End Property

        Public ReadOnly Property N4_MassimoColumn() As DataColumn
            Get
                Return dcN4_Massimo
            End Get
        End Property

        Public ReadOnly Property N4_PerColumn() As DataColumn
            Get
                Return dcN4_Per
            End Get
        End Property

        Public ReadOnly Property N5_DaColumn() As DataColumn
            Get
                Return dcN5_Da
            End Get
        End Property

        Public ReadOnly Property N5_AColumn() As DataColumn
            Get
                Return dcN5_A
            End Get
        End Property

        Public ReadOnly Property N5_MinimoColumn() As DataColumn
            Get
                Return dcN5_Minimo
            End Get
        End Property

        Public ReadOnly Property N5_MassimoColumn() As DataColumn
            Get
                Return dcN5_Massimo
            End Get
        End Property

        Public ReadOnly Property N5_PerColumn() As DataColumn
            Get
                Return dcN5_Per
            End Get
        End Property

        Public ReadOnly Property N6_DaColumn() As DataColumn
            Get
                Return dcN6_Da
            End Get
        End Property

        Public ReadOnly Property N6_AColumn() As DataColumn
            Get
                Return dcN6_A
            End Get
        End Property

        Public ReadOnly Property N6_MinimoColumn() As DataColumn
            Get
                Return dcN6_Minimo
            End Get
        End Property

        Public ReadOnly Property N6_MassimoColumn() As DataColumn
            Get
                Return dcN6_Massimo
            End Get
        End Property

        Public ReadOnly Property N6_PerColumn() As DataColumn
            Get
                Return dcN6_Per
            End Get
        End Property

        Public ReadOnly Property Descr1Column() As DataColumn
            Get
                Return dcDescr1
            End Get
        End Property

        Public ReadOnly Property Descr2Column() As DataColumn
            Get
                Return dcDescr2
            End Get
        End Property

        Public ReadOnly Property Descr3Column() As DataColumn
            Get
                Return dcDescr3
            End Get
        End Property

        Public ReadOnly Property ImpCriptoIAccColumn() As DataColumn
            Get
                Return dcImpCriptoIAcc
            End Get
        End Property

        Public ReadOnly Property ImpCriptoIIAccColumn() As DataColumn
            Get
                Return dcImpCriptoIIAcc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property
        #End Region


        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property


        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_223Row

            Get
                Return CType(Rows(index),_750_223Row)
            End Get
        End Property


        Public Overloads Overrides Function Clone() As DataTable

            Dim cloneTable as _750_223DataTable = CType(MyBase.Clone(),_750_223DataTable)
            cloneTable.InitVars()
            Return cloneTable

        End Function


        Public Function New_750_223Row() _
                        As _750_223Row

            Return CType(MyBase.NewRow,_750_223Row)

        End Function


        Public Sub Remove_750_223Row(ByVal row as _750_223Row)

            Rows.Remove(row)

        End Sub


        Public Sub Add_750_223Row(ByVal row as _750_223Row)

            Rows.Add(row)

        End Sub


        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator

            Return Rows.GetEnumerator()

        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder as DataRowBuilder ) as DataRow

            Return New _750_223Row (builder)

        End Function

        Protected Overrides Function GetRowType() As Type

            Return GetType(_750_223Row)

        End Function
        Public Function FindByKey( _
                     ByVal Codice As String _ 
                       ) As _750_223Row
            Return CType(Rows.Find(New object() { _
                     Codice _ 
                             }),_750_223Row)
        End Function
    End Class



    '''<summary>
    '''represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_223Row
        Inherits DataRowBase 


        Private dt750_223 as _750_223DataTable



        Friend Sub New( ByVal rb as DataRowBuilder ) 
            MyBase.New(rb)
            dt750_223 = CType(Table,_750_223DataTable)
        End Sub

        #Region "property declarations"



        Public Property FLAG As String
            Get
                Return Me.GetFieldString( Me(dt750_223.FLAGColumn), dt750_223.FLAGColumn.ColumnName )
            End Get
            Set
                Me.SetField( Me(dt750_223.FLAGColumn), Value, dt750_223.FLAGColumn.ColumnName )
            End Set
        End Property


        Public Property [DatVar] As String
            Get
                Return Me.GetFieldString( Me(dt750_223.DatVarColumn), dt750_223.DatVarColumn.ColumnName )
            End Get
            Set
                Me.SetField( Me(dt750_223.DatVarColumn), Value, dt750_223.DatVarColumn.ColumnName )
            End Set
        End Property


        Public Property [OraVar] As String
            Get
                Return Me.GetFieldString( Me(dt750_223.OraVarColumn), dt750_223.OraVarColumn.ColumnName )
            End Get
            Set
                Me.SetField( Me(dt750_223.OraVarColumn), Value, dt750_223.OraVarColumn.ColumnName )
            End Set
        End Property


        Public Property [FlagEdit] As String
            Get
                Return Me.GetFieldString( Me(dt750_223.FlagEditColumn), dt750_223.FlagEditColumn.ColumnName )
            End Get
            Set
                Me.SetField( Me(dt750_223.FlagEditColumn), Value, dt750_223.FlagEditColumn.ColumnName )
            End Set
        End Property


        Public Property Codice As String
            Get
                Return Me.GetFieldString( Me(dt750_223.CodiceColumn), dt750_223.CodiceColumn.ColumnName )
            End Get
            Set
                Me.SetField( Me(dt750_223.CodiceColumn), Value, dt750_223.CodiceColumn.ColumnName )
            End Set
        End Property


        Public Property Descrizione As String
            Get
                Return Me.GetFieldString( Me(dt750_223.DescrizioneColumn), dt750_223.DescrizioneColumn.ColumnName )
            End Get
            Set
                Me.SetField( Me(dt750_223.DescrizioneColumn), Value, dt750_223.DescrizioneColumn.ColumnName )
            End Set
        End Property

        Public Property MaxComp As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.MaxCompColumn), dt750_223.MaxCompColumn.ColumnName, False )
            End Get
            Set
                Me.SetField( Me(dt750_223.MaxCompColumn), Value, dt750_223.MaxCompColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property MaxComp(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.MaxCompColumn), dt750_223.MaxCompColumn.ColumnName, bolNegative )
            End Get
        End Property


        Public Property Base As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.BaseColumn), dt750_223.BaseColumn.ColumnName, False )
            End Get
            Set
                Me.SetField( Me(dt750_223.BaseColumn), Value, dt750_223.BaseColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property Base(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.BaseColumn), dt750_223.BaseColumn.ColumnName, bolNegative )
            End Get
        End Property


        Public Property ImpQuadroCompilato As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.ImpQuadroCompilatoColumn), dt750_223.ImpQuadroCompilatoColumn.ColumnName, False )
            End Get
            Set
                Me.SetField( Me(dt750_223.ImpQuadroCompilatoColumn), Value, dt750_223.ImpQuadroCompilatoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property ImpQuadroCompilato(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.ImpQuadroCompilatoColumn), dt750_223.ImpQuadroCompilatoColumn.ColumnName, bolNegative )
            End Get
        End Property


        Public Property QuoFissa_Studi As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.QuoFissa_StudiColumn), dt750_223.QuoFissa_StudiColumn.ColumnName, False )
            End Get
            Set
                Me.SetField( Me(dt750_223.QuoFissa_StudiColumn), Value, dt750_223.QuoFissa_StudiColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property QuoFissa_Studi(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.QuoFissa_StudiColumn), dt750_223.QuoFissa_StudiColumn.ColumnName, bolNegative )
            End Get
        End Property


        Public Property ImpInvioDichRedd As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.ImpInvioDichReddColumn), dt750_223.ImpInvioDichReddColumn.ColumnName, False )
            End Get
            Set
                Me.SetField( Me(dt750_223.ImpInvioDichReddColumn), Value, dt750_223.ImpInvioDichReddColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property ImpInvioDichRedd(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.ImpInvioDichReddColumn), dt750_223.ImpInvioDichReddColumn.ColumnName, bolNegative )
            End Get
        End Property


        Public Property ImpInvioDichIrap As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.ImpInvioDichIrapColumn), dt750_223.ImpInvioDichIrapColumn.ColumnName, False )
            End Get
            Set
                Me.SetField( Me(dt750_223.ImpInvioDichIrapColumn), Value, dt750_223.ImpInvioDichIrapColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property ImpInvioDichIrap(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.ImpInvioDichIrapColumn), dt750_223.ImpInvioDichIrapColumn.ColumnName, bolNegative )
            End Get
        End Property


        Public Property IrapIAcc As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.IrapIAccColumn), dt750_223.IrapIAccColumn.ColumnName, False )
            End Get
            Set
                Me.SetField( Me(dt750_223.IrapIAccColumn), Value, dt750_223.IrapIAccColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property IrapIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.IrapIAccColumn), dt750_223.IrapIAccColumn.ColumnName, bolNegative )
            End Get
        End Property


        Public Property IrapIIAcc As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.IrapIIAccColumn), dt750_223.IrapIIAccColumn.ColumnName, False )
            End Get
            Set
                Me.SetField( Me(dt750_223.IrapIIAccColumn), Value, dt750_223.IrapIIAccColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property IrapIIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.IrapIIAccColumn), dt750_223.IrapIIAccColumn.ColumnName, bolNegative )
            End Get
        End Property


        Public Property EticaIAcc As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.EticaIAccColumn), dt750_223.EticaIAccColumn.ColumnName, False )
            End Get
            Set
                Me.SetField( Me(dt750_223.EticaIAccColumn), Value, dt750_223.EticaIAccColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property EticaIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.EticaIAccColumn), dt750_223.EticaIAccColumn.ColumnName, bolNegative )
            End Get
        End Property


        Public Property EticaIIAcc As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.EticaIIAccColumn), dt750_223.EticaIIAccColumn.ColumnName, False )
            End Get
            Set
                Me.SetField( Me(dt750_223.EticaIIAccColumn), Value, dt750_223.EticaIIAccColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property EticaIIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.EticaIIAccColumn), dt750_223.EticaIIAccColumn.ColumnName, bolNegative )
            End Get
        End Property


        Public Property ImpIVAFEIAcc As Decimal
            Get
                Return Me.GetFieldDec( Me(dt750_223.ImpIVAFEIAccColumn), dt750_223.ImpIVAFEIAccColumn.ColumnName, False )
            End Get
            Set
                Me.SetField( Me(dt750_223.ImpIVAFEIAccColumn), Value, dt750_223.ImpIVAFEIAccColumn.ColumnName)
            End Set
        End Property

        #End Region
    End Class
End Class

Partial Public Class ds750_223
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_223Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property ImpIVAFEIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVAFEIAccColumn), Me.dt750_223.ImpIVAFEIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpIVAFEIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVAFEIIAccColumn), Me.dt750_223.ImpIVAFEIIAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.ImpIVAFEIIAccColumn), value, Me.dt750_223.ImpIVAFEIIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpIVAFEIIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVAFEIIAccColumn), Me.dt750_223.ImpIVAFEIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpIVIEIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVIEIAccColumn), Me.dt750_223.ImpIVIEIAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.ImpIVIEIAccColumn), value, Me.dt750_223.ImpIVIEIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpIVIEIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVIEIAccColumn), Me.dt750_223.ImpIVIEIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpIVIEIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVIEIIAccColumn), Me.dt750_223.ImpIVIEIIAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.ImpIVIEIIAccColumn), value, Me.dt750_223.ImpIVIEIIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpIVIEIIAcc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.ImpIVIEIIAccColumn), Me.dt750_223.ImpIVIEIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_DaColumn), Me.dt750_223.N1_E_DaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N1_E_DaColumn), value, Me.dt750_223.N1_E_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_E_Da(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_DaColumn), Me.dt750_223.N1_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_AColumn), Me.dt750_223.N1_E_AColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N1_E_AColumn), value, Me.dt750_223.N1_E_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_E_A(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_AColumn), Me.dt750_223.N1_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_ImportoColumn), Me.dt750_223.N1_E_ImportoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N1_E_ImportoColumn), value, Me.dt750_223.N1_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_E_Importo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_ImportoColumn), Me.dt750_223.N1_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_PercColumn), Me.dt750_223.N1_PercColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N1_PercColumn), value, Me.dt750_223.N1_PercColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_Perc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_PercColumn), Me.dt750_223.N1_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_MassimoColumn), Me.dt750_223.N1_E_MassimoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N1_E_MassimoColumn), value, Me.dt750_223.N1_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_E_Massimo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_E_MassimoColumn), Me.dt750_223.N1_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_DaColumn), Me.dt750_223.N2_E_DaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N2_E_DaColumn), value, Me.dt750_223.N2_E_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_E_Da(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_DaColumn), Me.dt750_223.N2_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_AColumn), Me.dt750_223.N2_E_AColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N2_E_AColumn), value, Me.dt750_223.N2_E_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_E_A(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_AColumn), Me.dt750_223.N2_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_ImportoColumn), Me.dt750_223.N2_E_ImportoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N2_E_ImportoColumn), value, Me.dt750_223.N2_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_E_Importo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_ImportoColumn), Me.dt750_223.N2_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_PercColumn), Me.dt750_223.N2_PercColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N2_PercColumn), value, Me.dt750_223.N2_PercColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_Perc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_PercColumn), Me.dt750_223.N2_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_MassimoColumn), Me.dt750_223.N2_E_MassimoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N2_E_MassimoColumn), value, Me.dt750_223.N2_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_E_Massimo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_E_MassimoColumn), Me.dt750_223.N2_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_DaColumn), Me.dt750_223.N3_E_DaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N3_E_DaColumn), value, Me.dt750_223.N3_E_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3_E_Da(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_DaColumn), Me.dt750_223.N3_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_AColumn), Me.dt750_223.N3_E_AColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N3_E_AColumn), value, Me.dt750_223.N3_E_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3_E_A(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_AColumn), Me.dt750_223.N3_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_ImportoColumn), Me.dt750_223.N3_E_ImportoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N3_E_ImportoColumn), value, Me.dt750_223.N3_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3_E_Importo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_ImportoColumn), Me.dt750_223.N3_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_PercColumn), Me.dt750_223.N3_PercColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N3_PercColumn), value, Me.dt750_223.N3_PercColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3_Perc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_PercColumn), Me.dt750_223.N3_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_MassimoColumn), Me.dt750_223.N3_E_MassimoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N3_E_MassimoColumn), value, Me.dt750_223.N3_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3_E_Massimo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N3_E_MassimoColumn), Me.dt750_223.N3_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N4_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_DaColumn), Me.dt750_223.N4_E_DaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N4_E_DaColumn), value, Me.dt750_223.N4_E_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N4_E_Da(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_DaColumn), Me.dt750_223.N4_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N4_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_AColumn), Me.dt750_223.N4_E_AColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N4_E_AColumn), value, Me.dt750_223.N4_E_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N4_E_A(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_AColumn), Me.dt750_223.N4_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N4_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_ImportoColumn), Me.dt750_223.N4_E_ImportoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N4_E_ImportoColumn), value, Me.dt750_223.N4_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N4_E_Importo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_E_ImportoColumn), Me.dt750_223.N4_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N4_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N4_PercColumn), Me.dt750_223.N4_PercColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_223.N4_PercColumn), value, Me.dt750_223.N4_PercColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_223
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_223Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N4_Perc.
        '''</summary>
        Public ReadOnly Property N4_Perc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N4_PercColumn), Me.dt750_223.N4_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N4_E_Massimo.
        '''</summary>
        Public Property N4_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N4_E_MassimoColumn), Me.dt750_223.N4_E_MassimoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N4_E_MassimoColumn), value, Me.dt750_223.N4_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N4_E_Massimo.
        '''</summary>
        Public ReadOnly Property N4_E_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N4_E_MassimoColumn), Me.dt750_223.N4_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Da.
        '''</summary>
        Public Property N5_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_DaColumn), Me.dt750_223.N5_E_DaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N5_E_DaColumn), value, Me.dt750_223.N5_E_DaColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Da.
        '''</summary>
        Public ReadOnly Property N5_E_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_DaColumn), Me.dt750_223.N5_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_A.
        '''</summary>
        Public Property N5_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_AColumn), Me.dt750_223.N5_E_AColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N5_E_AColumn), value, Me.dt750_223.N5_E_AColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_A.
        '''</summary>
        Public ReadOnly Property N5_E_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_AColumn), Me.dt750_223.N5_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Importo.
        '''</summary>
        Public Property N5_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_ImportoColumn), Me.dt750_223.N5_E_ImportoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N5_E_ImportoColumn), value, Me.dt750_223.N5_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Importo.
        '''</summary>
        Public ReadOnly Property N5_E_Importo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_ImportoColumn), Me.dt750_223.N5_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_Perc.
        '''</summary>
        Public Property N5_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_PercColumn), Me.dt750_223.N5_PercColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N5_PercColumn), value, Me.dt750_223.N5_PercColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_Perc.
        '''</summary>
        Public ReadOnly Property N5_Perc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_PercColumn), Me.dt750_223.N5_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Massimo.
        '''</summary>
        Public Property N5_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_MassimoColumn), Me.dt750_223.N5_E_MassimoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N5_E_MassimoColumn), value, Me.dt750_223.N5_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N5_E_Massimo.
        '''</summary>
        Public ReadOnly Property N5_E_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N5_E_MassimoColumn), Me.dt750_223.N5_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Da.
        '''</summary>
        Public Property N6_E_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_DaColumn), Me.dt750_223.N6_E_DaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N6_E_DaColumn), value, Me.dt750_223.N6_E_DaColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Da.
        '''</summary>
        Public ReadOnly Property N6_E_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_DaColumn), Me.dt750_223.N6_E_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_A.
        '''</summary>
        Public Property N6_E_A() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_AColumn), Me.dt750_223.N6_E_AColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N6_E_AColumn), value, Me.dt750_223.N6_E_AColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_A.
        '''</summary>
        Public ReadOnly Property N6_E_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_AColumn), Me.dt750_223.N6_E_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Importo.
        '''</summary>
        Public Property N6_E_Importo() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_ImportoColumn), Me.dt750_223.N6_E_ImportoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N6_E_ImportoColumn), value, Me.dt750_223.N6_E_ImportoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Importo.
        '''</summary>
        Public ReadOnly Property N6_E_Importo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_ImportoColumn), Me.dt750_223.N6_E_ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_Perc.
        '''</summary>
        Public Property N6_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_PercColumn), Me.dt750_223.N6_PercColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N6_PercColumn), value, Me.dt750_223.N6_PercColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_Perc.
        '''</summary>
        Public ReadOnly Property N6_Perc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_PercColumn), Me.dt750_223.N6_PercColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Massimo.
        '''</summary>
        Public Property N6_E_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_MassimoColumn), Me.dt750_223.N6_E_MassimoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.N6_E_MassimoColumn), value, Me.dt750_223.N6_E_MassimoColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna N6_E_Massimo.
        '''</summary>
        Public ReadOnly Property N6_E_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.N6_E_MassimoColumn), Me.dt750_223.N6_E_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RA.
        '''</summary>
        Public Property Mov_RA() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RAColumn), Me.dt750_223.Mov_RAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RAColumn), value, Me.dt750_223.Mov_RAColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RA.
        '''</summary>
        Public ReadOnly Property Mov_RA(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RAColumn), Me.dt750_223.Mov_RAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RB.
        '''</summary>
        Public Property Mov_RB() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RBColumn), Me.dt750_223.Mov_RBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RBColumn), value, Me.dt750_223.Mov_RBColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RB.
        '''</summary>
        Public ReadOnly Property Mov_RB(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RBColumn), Me.dt750_223.Mov_RBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RH.
        '''</summary>
        Public Property Mov_RH() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RHColumn), Me.dt750_223.Mov_RHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RHColumn), value, Me.dt750_223.Mov_RHColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RH.
        '''</summary>
        Public ReadOnly Property Mov_RH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RHColumn), Me.dt750_223.Mov_RHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RL.
        '''</summary>
        Public Property Mov_RL() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RLColumn), Me.dt750_223.Mov_RLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RLColumn), value, Me.dt750_223.Mov_RLColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RL.
        '''</summary>
        Public ReadOnly Property Mov_RL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RLColumn), Me.dt750_223.Mov_RLColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RM.
        '''</summary>
        Public Property Mov_RM() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RMColumn), Me.dt750_223.Mov_RMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RMColumn), value, Me.dt750_223.Mov_RMColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RM.
        '''</summary>
        Public ReadOnly Property Mov_RM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RMColumn), Me.dt750_223.Mov_RMColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RO_I.
        '''</summary>
        Public Property Mov_RO_I() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RO_IColumn), Me.dt750_223.Mov_RO_IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RO_IColumn), value, Me.dt750_223.Mov_RO_IColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RO_I.
        '''</summary>
        Public ReadOnly Property Mov_RO_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RO_IColumn), Me.dt750_223.Mov_RO_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RO_II.
        '''</summary>
        Public Property Mov_RO_II() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RO_IIColumn), Me.dt750_223.Mov_RO_IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RO_IIColumn), value, Me.dt750_223.Mov_RO_IIColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RO_II.
        '''</summary>
        Public ReadOnly Property Mov_RO_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RO_IIColumn), Me.dt750_223.Mov_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RW.
        '''</summary>
        Public Property Mov_RW() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RWColumn), Me.dt750_223.Mov_RWColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RWColumn), value, Me.dt750_223.Mov_RWColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RW.
        '''</summary>
        Public ReadOnly Property Mov_RW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RWColumn), Me.dt750_223.Mov_RWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RP.
        '''</summary>
        Public Property Mov_RP() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RPColumn), Me.dt750_223.Mov_RPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.Mov_RPColumn), value, Me.dt750_223.Mov_RPColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna Mov_RP.
        '''</summary>
        Public ReadOnly Property Mov_RP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.Mov_RPColumn), Me.dt750_223.Mov_RPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna MovFra_RA.
        '''</summary>
        Public Property MovFra_RA() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.MovFra_RAColumn), Me.dt750_223.MovFra_RAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.MovFra_RAColumn), value, Me.dt750_223.MovFra_RAColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna MovFra_RA.
        '''</summary>
        Public ReadOnly Property MovFra_RA(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.MovFra_RAColumn), Me.dt750_223.MovFra_RAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna MovFra_RB.
        '''</summary>
        Public Property MovFra_RB() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.MovFra_RBColumn), Me.dt750_223.MovFra_RBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_223.MovFra_RBColumn), value, Me.dt750_223.MovFra_RBColumn.ColumnName)
            End Set
        End Property
        
        '''<summary>
        '''Restituisce o imposta un valore riferito alla colonna MovFra_RB.
        '''</summary>
        Public ReadOnly Property MovFra_RB(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_223.MovFra_RBColumn), Me.dt750_223.MovFra_RBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_223
    Inherits DataSetBase
    
    Partial Public Class _750_223Row
        Inherits DataRowBase
        
        Public Property Comp_RL() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RLColumn), Me.dt750_223.Comp_RLColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RLColumn), value, Me.dt750_223.Comp_RLColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RLColumn), Me.dt750_223.Comp_RLColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RM() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RMColumn), Me.dt750_223.Comp_RMColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RMColumn), value, Me.dt750_223.Comp_RMColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RMColumn), Me.dt750_223.Comp_RMColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RN() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RNColumn), Me.dt750_223.Comp_RNColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RNColumn), value, Me.dt750_223.Comp_RNColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RN(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RNColumn), Me.dt750_223.Comp_RNColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RO() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_ROColumn), Me.dt750_223.Comp_ROColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_ROColumn), value, Me.dt750_223.Comp_ROColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RO(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_ROColumn), Me.dt750_223.Comp_ROColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RPColumn), Me.dt750_223.Comp_RPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RPColumn), value, Me.dt750_223.Comp_RPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RPColumn), Me.dt750_223.Comp_RPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RQ() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RQColumn), Me.dt750_223.Comp_RQColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RQColumn), value, Me.dt750_223.Comp_RQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RQColumn), Me.dt750_223.Comp_RQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RS() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RSColumn), Me.dt750_223.Comp_RSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RSColumn), value, Me.dt750_223.Comp_RSColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RS(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RSColumn), Me.dt750_223.Comp_RSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RT() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RTColumn), Me.dt750_223.Comp_RTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RTColumn), value, Me.dt750_223.Comp_RTColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RT(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RTColumn), Me.dt750_223.Comp_RTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RU() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RUColumn), Me.dt750_223.Comp_RUColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RUColumn), value, Me.dt750_223.Comp_RUColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RU(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RUColumn), Me.dt750_223.Comp_RUColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RV() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RVColumn), Me.dt750_223.Comp_RVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RVColumn), value, Me.dt750_223.Comp_RVColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RV(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RVColumn), Me.dt750_223.Comp_RVColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RW() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RWColumn), Me.dt750_223.Comp_RWColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RWColumn), value, Me.dt750_223.Comp_RWColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RWColumn), Me.dt750_223.Comp_RWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_RX() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RXColumn), Me.dt750_223.Comp_RXColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_RXColumn), value, Me.dt750_223.Comp_RXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_RX(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_RXColumn), Me.dt750_223.Comp_RXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_TR() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_TRColumn), Me.dt750_223.Comp_TRColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_TRColumn), value, Me.dt750_223.Comp_TRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_TR(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_TRColumn), Me.dt750_223.Comp_TRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_VO() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_VOColumn), Me.dt750_223.Comp_VOColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_VOColumn), value, Me.dt750_223.Comp_VOColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_VO(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_VOColumn), Me.dt750_223.Comp_VOColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Comp_Studi() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_StudiColumn), Me.dt750_223.Comp_StudiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.Comp_StudiColumn), value, Me.dt750_223.Comp_StudiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Comp_Studi(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.Comp_StudiColumn), Me.dt750_223.Comp_StudiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_DaColumn), Me.dt750_223.N1_DaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N1_DaColumn), value, Me.dt750_223.N1_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_DaColumn), Me.dt750_223.N1_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_AColumn), Me.dt750_223.N1_AColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N1_AColumn), value, Me.dt750_223.N1_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_AColumn), Me.dt750_223.N1_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_Minimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_MinimoColumn), Me.dt750_223.N1_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N1_MinimoColumn), value, Me.dt750_223.N1_MinimoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_MinimoColumn), Me.dt750_223.N1_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_MassimoColumn), Me.dt750_223.N1_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N1_MassimoColumn), value, Me.dt750_223.N1_MassimoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_MassimoColumn), Me.dt750_223.N1_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1_Per() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_PerColumn), Me.dt750_223.N1_PerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N1_PerColumn), value, Me.dt750_223.N1_PerColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N1_PerColumn), Me.dt750_223.N1_PerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_Da() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_DaColumn), Me.dt750_223.N2_DaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N2_DaColumn), value, Me.dt750_223.N2_DaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_DaColumn), Me.dt750_223.N2_DaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_A() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_AColumn), Me.dt750_223.N2_AColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N2_AColumn), value, Me.dt750_223.N2_AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_AColumn), Me.dt750_223.N2_AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2_Minimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_223.N2_MinimoColumn), Me.dt750_223.N2_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_223.N2_MinimoColumn), value, Me.dt750_223.N2_MinimoColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
