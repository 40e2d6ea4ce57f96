Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_450
    Inherits DataSetBase
    
    Partial Public Class _750_450Row
        Inherits DataRowBase
        
        Private dt750_450 As _750_450DataTable
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_AccTot() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_AccTotColumn), Me.dt750_450.W2_AccTotColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_AccTotColumn), value, Me.dt750_450.W2_AccTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_AccTot(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_AccTotColumn), Me.dt750_450.W2_AccTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_IAcc() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IAccColumn), Me.dt750_450.W2_IAccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_IAccColumn), value, Me.dt750_450.W2_IAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IAcc(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IAccColumn), Me.dt750_450.W2_IAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_IAccDaVers() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDaVersColumn), Me.dt750_450.W2_IAccDaVersColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_IAccDaVersColumn), value, Me.dt750_450.W2_IAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IAccDaVers(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDaVersColumn), Me.dt750_450.W2_IAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_IIAcc() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccColumn), Me.dt750_450.W2_IIAccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_IIAccColumn), value, Me.dt750_450.W2_IIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IIAcc(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccColumn), Me.dt750_450.W2_IIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_IIAccDaVers() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDaVersColumn), Me.dt750_450.W2_IIAccDaVersColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_IIAccDaVersColumn), value, Me.dt750_450.W2_IIAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IIAccDaVers(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDaVersColumn), Me.dt750_450.W2_IIAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_IrpCre() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IrpCreColumn), Me.dt750_450.W2_IrpCreColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_IrpCreColumn), value, Me.dt750_450.W2_IrpCreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IrpCre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_IrpCreColumn), Me.dt750_450.W2_IrpCreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_CreIRESDaRX() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_CreIRESDaRXColumn), Me.dt750_450.W_CreIRESDaRXColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_CreIRESDaRXColumn), value, Me.dt750_450.W_CreIRESDaRXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_CreIRESDaRX(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_CreIRESDaRXColumn), Me.dt750_450.W_CreIRESDaRXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_CalcCredIRES() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_450.W_CalcCredIRESColumn), Me.dt750_450.W_CalcCredIRESColumn.ColumnName)
            End Get
            Set
                Dim s = value.ToString
                
                If "0|1|2".Contains(s) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W_CalcCredIRES della tabella 750_450", value.ToString))
                    Exit Property
                End If
                
                MyBase.SetField(Me.Item(Me.dt750_450.W_CalcCredIRESColumn), value, Me.dt750_450.W_CalcCredIRESColumn.ColumnName)
            End Set
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_CreDimAcc() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_CreDimAccColumn), Me.dt750_450.W_CreDimAccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_CreDimAccColumn), value, Me.dt750_450.W_CreDimAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_CreDimAcc(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_CreDimAccColumn), Me.dt750_450.W_CreDimAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_Calc_Acc() As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_450.W_Calc_AccColumn), Me.dt750_450.W_Calc_AccColumn.ColumnName)
            End Get
            Set
                Dim s = value.ToString
                
                If "0|1|2|3|4".Contains(s) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W_Calc_Acc della tabella 750_450", value.ToString))
                    Exit Property
                End If
                
                MyBase.SetField(Me.Item(Me.dt750_450.W_Calc_AccColumn), value, Me.dt750_450.W_Calc_AccColumn.ColumnName)
            End Set
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_Imposta() As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_ImpostaColumn), Me.dt750_450.W_ImpostaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_ImpostaColumn), value, Me.dt750_450.W_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_Imposta(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_450.W_ImpostaColumn), Me.dt750_450.W_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_AccTot() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_AccTotColumn), Me.dt750_450.W_AccTotColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_AccTotColumn), value, Me.dt750_450.W_AccTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_AccTot(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_AccTotColumn), Me.dt750_450.W_AccTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_IAcc() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IAccColumn), Me.dt750_450.W_IAccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_IAccColumn), value, Me.dt750_450.W_IAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IAcc(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IAccColumn), Me.dt750_450.W_IAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_IAccDaVers() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IAccDaVersColumn), Me.dt750_450.W_IAccDaVersColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_IAccDaVersColumn), value, Me.dt750_450.W_IAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IAccDaVers(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IAccDaVersColumn), Me.dt750_450.W_IAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_IIAcc() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IIAccColumn), Me.dt750_450.W_IIAccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_IIAccColumn), value, Me.dt750_450.W_IIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IIAcc(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IIAccColumn), Me.dt750_450.W_IIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_IIAccDaVers() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IIAccDaVersColumn), Me.dt750_450.W_IIAccDaVersColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_IIAccDaVersColumn), value, Me.dt750_450.W_IIAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IIAccDaVers(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IIAccDaVersColumn), Me.dt750_450.W_IIAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_IrpCre() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IrpCreColumn), Me.dt750_450.W_IrpCreColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_IrpCreColumn), value, Me.dt750_450.W_IrpCreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IrpCre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_IrpCreColumn), Me.dt750_450.W_IrpCreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W2_DaVersare() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_DaVersareColumn), Me.dt750_450.W2_DaVersareColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W2_DaVersareColumn), value, Me.dt750_450.W2_DaVersareColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_DaVersare(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W2_DaVersareColumn), Me.dt750_450.W2_DaVersareColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property W_DaVersare() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_DaVersareColumn), Me.dt750_450.W_DaVersareColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.W_DaVersareColumn), value, Me.dt750_450.W_DaVersareColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_DaVersare(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.W_DaVersareColumn), Me.dt750_450.W_DaVersareColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property I_IAccVers_Rid_Vers() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_450.I_IAccVers_Rid_VersColumn), Me.dt750_450.I_IAccVers_Rid_VersColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.I_IAccVers_Rid_VersColumn), value, Me.dt750_450.I_IAccVers_Rid_VersColumn.ColumnName)
            End Set
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property I_Ridetermina_I() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_450.I_Ridetermina_IColumn), Me.dt750_450.I_Ridetermina_IColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.I_Ridetermina_IColumn), value, Me.dt750_450.I_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property I_Ridetermina() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_450.I_RideterminaColumn), Me.dt750_450.I_RideterminaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.I_RideterminaColumn), value, Me.dt750_450.I_RideterminaColumn.ColumnName)
            End Set
        End Property
        
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Property I_AccRid() As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.I_AccRidColumn), Me.dt750_450.I_AccRidColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me.Item(Me.dt750_450.I_AccRidColumn), value, Me.dt750_450.I_AccRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_AccRid(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_450.I_AccRidColumn), Me.dt750_450.I_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
