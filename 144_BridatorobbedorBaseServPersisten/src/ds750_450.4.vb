Partial Public Class ds750_450
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_450Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' This amount has only a flagged read here and no setter. The flag is passed unchanged to
        ''' GetFieldDec.
        ''' </summary>
        Public ReadOnly Property W_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IAccDovRidColumn), Me.dt750_450.W_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The plain getter reads with the flag set to False, so it matches the flagged overload
        ''' called with False.
        ''' </summary>
        Public Property W_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IIAccDovRidColumn), Me.dt750_450.W_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W_IIAccDovRidColumn), Value, Me.dt750_450.W_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Same column as the plain property. The caller's flag replaces the fixed False used by
        ''' the plain getter.
        ''' </summary>
        Public ReadOnly Property W_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IIAccDovRidColumn), Me.dt750_450.W_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IAccDaVersRidColumn), Me.dt750_450.W_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W_IAccDaVersRidColumn), Value, Me.dt750_450.W_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IAccDaVersRidColumn), Me.dt750_450.W_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IIAccDaVersRidColumn), Me.dt750_450.W_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W_IIAccDaVersRidColumn), Value, Me.dt750_450.W_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W_IIAccDaVersRidColumn), Me.dt750_450.W_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SimulaRide() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_450.SimulaRideColumn), Me.dt750_450.SimulaRideColumn.ColumnName)
            End Get
            Set
                ' The new value is accepted only if bridator text appears in this list. A rejected
                ' value shows a warning box and leaves the stored field as it was; no exception is
                ' raised. Callers cannot tell from the setter alone whether the write happened.
                Dim strVal As String = "0|1|2"
                ' The check is a text search on the decimal form of the Short. For example, 1
                ' gives "1", which is found, so it is stored. 5 gives "5", which is not found, so
                ' the warning is shown.
                If strVal.Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SimulaRide della tabella 750_450", Value.ToString))
                Else
                    ' The Short is written as Int16, so the stored type matches the column and the
                    ' GetFieldShort read.
                    Me.SetField(Of Int16)(Me(Me.dt750_450.SimulaRideColumn), Value, Me.dt750_450.SimulaRideColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This amount is held as a whole number. Reads go through GetFieldlong and writes go
        ''' through SetField(Of Int64), so decimal values cannot be stored in this column.
        ''' </summary>
        Public Property W8_CreIRESDaRX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_CreIRESDaRXColumn), Me.dt750_450.W8_CreIRESDaRXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Int64)(Me(Me.dt750_450.W8_CreIRESDaRXColumn), Value, Me.dt750_450.W8_CreIRESDaRXColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Flagged read of the same Int64 column. The flag is passed on to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property W8_CreIRESDaRX(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_CreIRESDaRXColumn), Me.dt750_450.W8_CreIRESDaRXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Option field read as Short. The setter below limits which values are stored.
        ''' </summary>
        Public Property W8_CalcCredIRES() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_450.W8_CalcCredIRESColumn), Me.dt750_450.W8_CalcCredIRESColumn.ColumnName)
            End Get
            Set
                ' The same rule as SimulaRide applies: only 0, 1 or 2 reach the column. Anything
                ' else shows the warning and keeps the previous value.
                Dim strVal As String = "0|1|2"
                If strVal.Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W8_CalcCredIRES della tabella 750_450", Value.ToString))
                Else
                    Me.SetField(Of Int16)(Me(Me.dt750_450.W8_CalcCredIRESColumn), Value, Me.dt750_450.W8_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Whole-number amount stored as Int64, like W8_CreIRESDaRX.
        ''' </summary>
        Public Property W8_CreDimAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_CreDimAccColumn), Me.dt750_450.W8_CreDimAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Int64)(Me(Me.dt750_450.W8_CreDimAccColumn), Value, Me.dt750_450.W8_CreDimAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_CreDimAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_CreDimAccColumn), Me.dt750_450.W8_CreDimAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Option field read as Short. The allowed values are checked in the setter.
        ''' </summary>
        Public Property W8_Calc_Acc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_450.W8_Calc_AccColumn), Me.dt750_450.W8_Calc_AccColumn.ColumnName)
            End Get
            Set
                ' This option has five choices, 0 to 4, unlike the 0 to 2 range of the other
                ' option fields. If a choice is added to the combo, it must also be added to this
                ' list, or the setter will reject it.
                Dim strVal As String = "0|1|2|3|4"
                If strVal.Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W8_Calc_Acc della tabella 750_450", Value.ToString))
                Else
                    Me.SetField(Of Int16)(Me(Me.dt750_450.W8_Calc_AccColumn), Value, Me.dt750_450.W8_Calc_AccColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Whole-number amount stored as Int64. The flagged overload below reads the same column.
        ''' </summary>
        Public Property W8_Imposta() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_ImpostaColumn), Me.dt750_450.W8_ImpostaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Int64)(Me(Me.dt750_450.W8_ImpostaColumn), Value, Me.dt750_450.W8_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_450.W8_ImpostaColumn), Me.dt750_450.W8_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Decimal amount. The plain getter always reads with the flag set to False.
        ''' </summary>
        Public Property W8_AccTot() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_AccTotColumn), Me.dt750_450.W8_AccTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_AccTotColumn), Value, Me.dt750_450.W8_AccTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_AccTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_AccTotColumn), Me.dt750_450.W8_AccTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_IAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccColumn), Me.dt750_450.W8_IAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IAccColumn), Value, Me.dt750_450.W8_IAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccColumn), Me.dt750_450.W8_IAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_IAccDaVers() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDaVersColumn), Me.dt750_450.W8_IAccDaVersColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IAccDaVersColumn), Value, Me.dt750_450.W8_IAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDaVersColumn), Me.dt750_450.W8_IAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_IIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccColumn), Me.dt750_450.W8_IIAccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IIAccColumn), Value, Me.dt750_450.W8_IIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccColumn), Me.dt750_450.W8_IIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_IIAccDaVers() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersColumn), Me.dt750_450.W8_IIAccDaVersColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IIAccDaVersColumn), Value, Me.dt750_450.W8_IIAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IIAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersColumn), Me.dt750_450.W8_IIAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Text field with no check on the value. Whatever string is given is passed to SetField.
        ''' </summary>
        Public Property W8_IAccDaVers_Vers() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W8_IAccDaVers_VersColumn), Me.dt750_450.W8_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_450.W8_IAccDaVers_VersColumn), Value, Me.dt750_450.W8_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property
        
        Public Property W8_IrpCre() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IrpCreColumn), Me.dt750_450.W8_IrpCreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IrpCreColumn), Value, Me.dt750_450.W8_IrpCreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IrpCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IrpCreColumn), Me.dt750_450.W8_IrpCreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_DaVersare() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_DaVersareColumn), Me.dt750_450.W8_DaVersareColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_DaVersareColumn), Value, Me.dt750_450.W8_DaVersareColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_DaVersare(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_DaVersareColumn), Me.dt750_450.W8_DaVersareColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Text field written without validation, unlike the Short option fields.
        ''' </summary>
        Public Property W8_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W8_Ridetermina_IColumn), Me.dt750_450.W8_Ridetermina_IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_450.W8_Ridetermina_IColumn), Value, Me.dt750_450.W8_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Text field written without validation.
        ''' </summary>
        Public Property W8_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_450.W8_RideterminaColumn), Me.dt750_450.W8_RideterminaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_450.W8_RideterminaColumn), Value, Me.dt750_450.W8_RideterminaColumn.ColumnName)
            End Set
        End Property
        
        Public Property W8_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_AccRidColumn), Me.dt750_450.W8_AccRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_AccRidColumn), Value, Me.dt750_450.W8_AccRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_AccRidColumn), Me.dt750_450.W8_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDovRidColumn), Me.dt750_450.W8_IAccDovRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IAccDovRidColumn), Value, Me.dt750_450.W8_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDovRidColumn), Me.dt750_450.W8_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W8_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDovRidColumn), Me.dt750_450.W8_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IIAccDovRidColumn), Value, Me.dt750_450.W8_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W8_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDovRidColumn), Me.dt750_450.W8_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This amount has only the plain read and write here, with no flagged overload. Reads
        ''' always pass False.
        ''' </summary>
        Public Property W8_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDaVersRidColumn), Me.dt750_450.W8_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_450.W8_IAccDaVersRidColumn), Value, Me.dt750_450.W8_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
