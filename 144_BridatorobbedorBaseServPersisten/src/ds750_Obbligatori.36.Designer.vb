Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_450Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_450 As _750_450DataTable
        
        Public Property I_IIAccDov_Rid() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccDov_RidColumn)
                I_IIAccDov_Rid = GetFieldDec(data, dt750_450.I_IIAccDov_RidColumn.ColumnName, False)
                Me.Item(dt750_450.I_IIAccDov_RidColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccDov_RidColumn)
                SetField(data, value, dt750_450.I_IIAccDov_RidColumn.ColumnName)
                Me.Item(dt750_450.I_IIAccDov_RidColumn) = data
            End Set
        End Property
        Public ReadOnly Property I_IIAccDov_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccDov_RidColumn)
                I_IIAccDov_Rid = GetFieldDec(data, dt750_450.I_IIAccDov_RidColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.I_IIAccDov_RidColumn) = data
            End Get
        End Property
        Public Property I_IIAccVers_Rid() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccVers_RidColumn)
                I_IIAccVers_Rid = GetFieldDec(data, dt750_450.I_IIAccVers_RidColumn.ColumnName, False)
                Me.Item(dt750_450.I_IIAccVers_RidColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccVers_RidColumn)
                SetField(data, value, dt750_450.I_IIAccVers_RidColumn.ColumnName)
                Me.Item(dt750_450.I_IIAccVers_RidColumn) = data
            End Set
        End Property
        Public ReadOnly Property I_IIAccVers_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccVers_RidColumn)
                I_IIAccVers_Rid = GetFieldDec(data, dt750_450.I_IIAccVers_RidColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.I_IIAccVers_RidColumn) = data
            End Get
        End Property
        Public Property I_CredUtil_Rid() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_CredUtil_RidColumn)
                I_CredUtil_Rid = GetFieldDec(data, dt750_450.I_CredUtil_RidColumn.ColumnName, False)
                Me.Item(dt750_450.I_CredUtil_RidColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.I_CredUtil_RidColumn)
                SetField(data, value, dt750_450.I_CredUtil_RidColumn.ColumnName)
                Me.Item(dt750_450.I_CredUtil_RidColumn) = data
            End Set
        End Property
        Public ReadOnly Property I_CredUtil_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_CredUtil_RidColumn)
                I_CredUtil_Rid = GetFieldDec(data, dt750_450.I_CredUtil_RidColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.I_CredUtil_RidColumn) = data
            End Get
        End Property
        Public Property Q_CreIRESDaRX() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreIRESDaRXColumn)
                Q_CreIRESDaRX = GetFieldlong(data, dt750_450.Q_CreIRESDaRXColumn.ColumnName, False)
                Me.Item(dt750_450.Q_CreIRESDaRXColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreIRESDaRXColumn)
                SetField(data, value, dt750_450.Q_CreIRESDaRXColumn.ColumnName)
                Me.Item(dt750_450.Q_CreIRESDaRXColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_CreIRESDaRX(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreIRESDaRXColumn)
                Q_CreIRESDaRX = GetFieldlong(data, dt750_450.Q_CreIRESDaRXColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_CreIRESDaRXColumn) = data
            End Get
        End Property
        Public Property Q_CalcCredIRES() As Short
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CalcCredIRESColumn)
                Q_CalcCredIRES = GetFieldShort(data, dt750_450.Q_CalcCredIRESColumn.ColumnName)
                Me.Item(dt750_450.Q_CalcCredIRESColumn) = data
            End Get
            Set
                Dim data As Object
                If Not "0|1|2".Contains(Value.ToString) Then
                   MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Q_CalcCredIRES della tabella 750_450", Value.ToString))
                   Exit Property
                End If
                data = Me.Item(dt750_450.Q_CalcCredIRESColumn)
                SetField(data, value, dt750_450.Q_CalcCredIRESColumn.ColumnName)
                Me.Item(dt750_450.Q_CalcCredIRESColumn) = data
            End Set
        End Property
        Public Property Q_CreDimAcc() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreDimAccColumn)
                Q_CreDimAcc = GetFieldlong(data, dt750_450.Q_CreDimAccColumn.ColumnName, False)
                Me.Item(dt750_450.Q_CreDimAccColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreDimAccColumn)
                SetField(data, value, dt750_450.Q_CreDimAccColumn.ColumnName)
                Me.Item(dt750_450.Q_CreDimAccColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_CreDimAcc(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreDimAccColumn)
                Q_CreDimAcc = GetFieldlong(data, dt750_450.Q_CreDimAccColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_CreDimAccColumn) = data
            End Get
        End Property
        Public Property Q_CalcAcconti() As Short
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CalcAccontiColumn)
                Q_CalcAcconti = GetFieldShort(data, dt750_450.Q_CalcAccontiColumn.ColumnName)
                Me.Item(dt750_450.Q_CalcAccontiColumn) = data
            End Get
            Set
                Dim data As Object
                If Not "0|1|2|3|4".Contains(Value.ToString) Then
                   MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Q_CalcAcconti della tabella 750_450", Value.ToString))
                   Exit Property
                End If
                data = Me.Item(dt750_450.Q_CalcAccontiColumn)
                SetField(data, value, dt750_450.Q_CalcAccontiColumn.ColumnName)
                Me.Item(dt750_450.Q_CalcAccontiColumn) = data
            End Set
        End Property
        Public Property Q_Imposta() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_ImpostaColumn)
                Q_Imposta = GetFieldlong(data, dt750_450.Q_ImpostaColumn.ColumnName, False)
                Me.Item(dt750_450.Q_ImpostaColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_ImpostaColumn)
                SetField(data, value, dt750_450.Q_ImpostaColumn.ColumnName)
                Me.Item(dt750_450.Q_ImpostaColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_ImpostaColumn)
                Q_Imposta = GetFieldlong(data, dt750_450.Q_ImpostaColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_ImpostaColumn) = data
            End Get
        End Property
        Public Property Q_AccTot() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_AccTotColumn)
                Q_AccTot = GetFieldDec(data, dt750_450.Q_AccTotColumn.ColumnName, False)
                Me.Item(dt750_450.Q_AccTotColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_AccTotColumn)
                SetField(data, value, dt750_450.Q_AccTotColumn.ColumnName)
                Me.Item(dt750_450.Q_AccTotColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_AccTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_AccTotColumn)
                Q_AccTot = GetFieldDec(data, dt750_450.Q_AccTotColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_AccTotColumn) = data
            End Get
        End Property
        Public Property Q_IAccDov() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDovColumn)
                Q_IAccDov = GetFieldDec(data, dt750_450.Q_IAccDovColumn.ColumnName, False)
                Me.Item(dt750_450.Q_IAccDovColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDovColumn)
                SetField(data, value, dt750_450.Q_IAccDovColumn.ColumnName)
                Me.Item(dt750_450.Q_IAccDovColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_IAccDov(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDovColumn)
                Q_IAccDov = GetFieldDec(data, dt750_450.Q_IAccDovColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_IAccDovColumn) = data
            End Get
        End Property
        Public Property Q_IIAccDov() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDovColumn)
                Q_IIAccDov = GetFieldDec(data, dt750_450.Q_IIAccDovColumn.ColumnName, False)
                Me.Item(dt750_450.Q_IIAccDovColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDovColumn)
                SetField(data, value, dt750_450.Q_IIAccDovColumn.ColumnName)
                Me.Item(dt750_450.Q_IIAccDovColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_IIAccDov(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDovColumn)
                Q_IIAccDov = GetFieldDec(data, dt750_450.Q_IIAccDovColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_IIAccDovColumn) = data
            End Get
        End Property
        Public Property Q_IAccDaVers() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDaVersColumn)
                Q_IAccDaVers = GetFieldDec(data, dt750_450.Q_IAccDaVersColumn.ColumnName, False)
                Me.Item(dt750_450.Q_IAccDaVersColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDaVersColumn)
                SetField(data, value, dt750_450.Q_IAccDaVersColumn.ColumnName)
                Me.Item(dt750_450.Q_IAccDaVersColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_IAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDaVersColumn)
                Q_IAccDaVers = GetFieldDec(data, dt750_450.Q_IAccDaVersColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_IAccDaVersColumn) = data
            End Get
        End Property
        Public Property Q_IIAccDaVers() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDaVersColumn)
                Q_IIAccDaVers = GetFieldDec(data, dt750_450.Q_IIAccDaVersColumn.ColumnName, False)
                Me.Item(dt750_450.Q_IIAccDaVersColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDaVersColumn)
                SetField(data, value, dt750_450.Q_IIAccDaVersColumn.ColumnName)
                Me.Item(dt750_450.Q_IIAccDaVersColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_IIAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDaVersColumn)
                Q_IIAccDaVers = GetFieldDec(data, dt750_450.Q_IIAccDaVersColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_IIAccDaVersColumn) = data
            End Get
        End Property
        Public Property Q_CredUtil() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CredUtilColumn)
                Q_CredUtil = GetFieldDec(data, dt750_450.Q_CredUtilColumn.ColumnName, False)
                Me.Item(dt750_450.Q_CredUtilColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_CredUtilColumn)
                SetField(data, value, dt750_450.Q_CredUtilColumn.ColumnName)
                Me.Item(dt750_450.Q_CredUtilColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_CredUtil(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CredUtilColumn)
                Q_CredUtil = GetFieldDec(data, dt750_450.Q_CredUtilColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_CredUtilColumn) = data
            End Get
        End Property
        Public Property I_DaVersare() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_DaVersareColumn)
                I_DaVersare = GetFieldDec(data, dt750_450.I_DaVersareColumn.ColumnName, False)
                Me.Item(dt750_450.I_DaVersareColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.I_DaVersareColumn)
                SetField(data, value, dt750_450.I_DaVersareColumn.ColumnName)
                Me.Item(dt750_450.I_DaVersareColumn) = data
            End Set
        End Property
        Public ReadOnly Property I_DaVersare(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_DaVersareColumn)
                I_DaVersare = GetFieldDec(data, dt750_450.I_DaVersareColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.I_DaVersareColumn) = data
            End Get
        End Property
        Public Property Q_DaVersare() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_DaVersareColumn)
                Q_DaVersare = GetFieldDec(data, dt750_450.Q_DaVersareColumn.ColumnName, False)
                Me.Item(dt750_450.Q_DaVersareColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_DaVersareColumn)
                SetField(data, value, dt750_450.Q_DaVersareColumn.ColumnName)
                Me.Item(dt750_450.Q_DaVersareColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_DaVersare(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_DaVersareColumn)
                Q_DaVersare = GetFieldDec(data, dt750_450.Q_DaVersareColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_DaVersareColumn) = data
            End Get
        End Property
        Public Property IIAccDL124_Calc() As Short
            Get
                Dim data As Object
                data = Me.Item(dt750_450.IIAccDL124_CalcColumn)
                IIAccDL124_Calc = GetFieldShort(data, dt750_450.IIAccDL124_CalcColumn.ColumnName)
                Me.Item(dt750_450.IIAccDL124_CalcColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.IIAccDL124_CalcColumn)
                SetField(data, value, dt750_450.IIAccDL124_CalcColumn.ColumnName)
                Me.Item(dt750_450.IIAccDL124_CalcColumn) = data
            End Set
        End Property
        Public Property IIAccDL124() As String
            Get
                Dim data As Object
                data = Me.Item(dt750_450.IIAccDL124Column)
                IIAccDL124 = GetFieldString(data, dt750_450.IIAccDL124Column.ColumnName)
                Me.Item(dt750_450.IIAccDL124Column) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.IIAccDL124Column)
                SetField(data, value, dt750_450.IIAccDL124Column.ColumnName)
                Me.Item(dt750_450.IIAccDL124Column) = data
            End Set
        End Property
        Public Property W2_CreIRESDaRX() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreIRESDaRXColumn)
                W2_CreIRESDaRX = GetFieldlong(data, dt750_450.W2_CreIRESDaRXColumn.ColumnName, False)
                Me.Item(dt750_450.W2_CreIRESDaRXColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreIRESDaRXColumn)
                SetField(data, value, dt750_450.W2_CreIRESDaRXColumn.ColumnName)
                Me.Item(dt750_450.W2_CreIRESDaRXColumn) = data
            End Set
        End Property
        Public ReadOnly Property W2_CreIRESDaRX(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreIRESDaRXColumn)
                W2_CreIRESDaRX = GetFieldlong(data, dt750_450.W2_CreIRESDaRXColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.W2_CreIRESDaRXColumn) = data
            End Get
        End Property
        Public Property W2_CalcCredIRES() As Short
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_CalcCredIRESColumn)
                W2_CalcCredIRES = GetFieldShort(data, dt750_450.W2_CalcCredIRESColumn.ColumnName)
                Me.Item(dt750_450.W2_CalcCredIRESColumn) = data
            End Get
            Set
                Dim data As Object
                If Not "0|1|2".Contains(Value.ToString) Then
                   MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W2_CalcCredIRES della tabella 750_450", Value.ToString))
                   Exit Property
                End If
                data = Me.Item(dt750_450.W2_CalcCredIRESColumn)
                SetField(data, value, dt750_450.W2_CalcCredIRESColumn.ColumnName)
                Me.Item(dt750_450.W2_CalcCredIRESColumn) = data
            End Set
        End Property
        Public Property W2_CreDimAcc() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreDimAccColumn)
                W2_CreDimAcc = GetFieldlong(data, dt750_450.W2_CreDimAccColumn.ColumnName, False)
                Me.Item(dt750_450.W2_CreDimAccColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreDimAccColumn)
                SetField(data, value, dt750_450.W2_CreDimAccColumn.ColumnName)
                Me.Item(dt750_450.W2_CreDimAccColumn) = data
            End Set
        End Property
        Public ReadOnly Property W2_CreDimAcc(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreDimAccColumn)
                W2_CreDimAcc = GetFieldlong(data, dt750_450.W2_CreDimAccColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.W2_CreDimAccColumn) = data
            End Get
        End Property
        Public Property W2_Calc_Acc() As Short
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_Calc_AccColumn)
                W2_Calc_Acc = GetFieldShort(data, dt750_450.W2_Calc_AccColumn.ColumnName)
                Me.Item(dt750_450.W2_Calc_AccColumn) = data
            End Get
            Set
                Dim data As Object
                If Not "0|1|2|3|4".Contains(Value.ToString) Then
                   MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W2_Calc_Acc della tabella 750_450", Value.ToString))
                   Exit Property
                End If
                data = Me.Item(dt750_450.W2_Calc_AccColumn)
                SetField(data, value, dt750_450.W2_Calc_AccColumn.ColumnName)
                Me.Item(dt750_450.W2_Calc_AccColumn) = data
            End Set
        End Property
        Public Property W2_Imposta() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_ImpostaColumn)
                W2_Imposta = GetFieldlong(data, dt750_450.W2_ImpostaColumn.ColumnName, False)
                Me.Item(dt750_450.W2_ImpostaColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.W2_ImpostaColumn)
                SetField(data, value, dt750_450.W2_ImpostaColumn.ColumnName)
                Me.Item(dt750_450.W2_ImpostaColumn) = data
            End Set
        End Property
        Public ReadOnly Property W2_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_ImpostaColumn)
                W2_Imposta = GetFieldlong(data, dt750_450.W2_ImpostaColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.W2_ImpostaColumn) = data
            End Get
        End Property
    End Class
    
End Class
