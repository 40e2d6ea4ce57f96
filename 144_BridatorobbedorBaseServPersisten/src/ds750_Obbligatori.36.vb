Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_450Row
        Inherits DataRowBase

        ''' <summary>
        ''' Property getters always pass False for bolNegative. The get_ functions are the only
        ''' accessors here that can pass True, so callers that need the other behaviour must use
        ''' them.
        ''' </summary>
        Public Function get_W_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W_IAccDovRidColumn), dt750_450.W_IAccDovRidColumn.ColumnName, bolNegative)
        End Function


        ''' <summary>
        ''' Reading this property gives the same result as get_W_IIAccDovRid(False).
        ''' </summary>
        Public Property W_IIAccDovRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W_IIAccDovRidColumn), dt750_450.W_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W_IIAccDovRidColumn), value, dt750_450.W_IIAccDovRidColumn.ColumnName)

            End Set
        End Property
        Public Function get_W_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W_IIAccDovRidColumn), dt750_450.W_IIAccDovRidColumn.ColumnName, bolNegative)
        End Function


        Public Property W_IAccDaVersRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W_IAccDaVersRidColumn), dt750_450.W_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W_IAccDaVersRidColumn), value, dt750_450.W_IAccDaVersRidColumn.ColumnName)

            End Set
        End Property
        Public Function get_W_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W_IAccDaVersRidColumn), dt750_450.W_IAccDaVersRidColumn.ColumnName, bolNegative)
        End Function


        Public Property W_IIAccDaVersRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W_IIAccDaVersRidColumn), dt750_450.W_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W_IIAccDaVersRidColumn), value, dt750_450.W_IIAccDaVersRidColumn.ColumnName)

            End Set
        End Property
        Public Function get_W_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W_IIAccDaVersRidColumn), dt750_450.W_IIAccDaVersRidColumn.ColumnName, bolNegative)
        End Function


        ''' <summary>
        ''' Option columns are stored as Int16, and their getters take no bolNegative flag.
        ''' </summary>
        Public Property SimulaRide() As Int16
            Get
                Return GetFieldShort(Of Object)(Me(dt750_450.SimulaRideColumn), dt750_450.SimulaRideColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' The value is accepted when bridator text occurs inside "0|1|2". Each entry is a
                ' single digit and Int16 text never contains "|", so only 0, 1 and 2 match. For
                ' example, 5, 12 and -1 are all rejected.
                Dim MyValueList As String = "0|1|2"
                If MyValueList.Contains(value.ToString()) Then
                    SetField(Of Int16)(Me(dt750_450.SimulaRideColumn), value, dt750_450.SimulaRideColumn.ColumnName)
                Else
                    ' A rejected value shows a blocking message box and returns without throwing.
                    ' The column keeps bridator previous value and the caller gets no error, so read
                    ' the property back to tell whether the assignment took effect.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SimulaRide della tabella 750_450", value.ToString))
                End If
            End Set
        End Property



        ''' <summary>
        ''' This column is handled as Int64 in the getter, the setter and get_W8_CreIRESDaRX.
        ''' Changing bridator type means changing all three together.
        ''' </summary>
        Public Property W8_CreIRESDaRX() As Int64
            Get
                Return GetFieldlong(Of Object)(Me(dt750_450.W8_CreIRESDaRXColumn), dt750_450.W8_CreIRESDaRXColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Int64)(Me(dt750_450.W8_CreIRESDaRXColumn), value, dt750_450.W8_CreIRESDaRXColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_CreIRESDaRX(ByVal bolNegative As Boolean) As Int64
            Return GetFieldlong(Of Object)(Me(dt750_450.W8_CreIRESDaRXColumn), dt750_450.W8_CreIRESDaRXColumn.ColumnName, bolNegative)
        End Function


        Public Property W8_CalcCredIRES() As Int16
            Get
                Return GetFieldShort(Of Object)(Me(dt750_450.W8_CalcCredIRESColumn), dt750_450.W8_CalcCredIRESColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Uses the same allowed list as SimulaRide: only 0, 1 and 2 are stored, and
                ' anything else leaves the column unchanged and shows a message.
                Dim MyValueList As String = "0|1|2"
                If MyValueList.Contains(value.ToString()) Then
                    SetField(Of Int16)(Me(dt750_450.W8_CalcCredIRESColumn), value, dt750_450.W8_CalcCredIRESColumn.ColumnName)
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W8_CalcCredIRES della tabella 750_450", value.ToString))
                End If
            End Set
        End Property



        Public Property W8_CreDimAcc() As Int64
            Get
                Return GetFieldlong(Of Object)(Me(dt750_450.W8_CreDimAccColumn), dt750_450.W8_CreDimAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Int64)(Me(dt750_450.W8_CreDimAccColumn), value, dt750_450.W8_CreDimAccColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_CreDimAcc(ByVal bolNegative As Boolean) As Int64
            Return GetFieldlong(Of Object)(Me(dt750_450.W8_CreDimAccColumn), dt750_450.W8_CreDimAccColumn.ColumnName, bolNegative)
        End Function


        Public Property W8_Calc_Acc() As Int16
            Get
                Return GetFieldShort(Of Object)(Me(dt750_450.W8_Calc_AccColumn), dt750_450.W8_Calc_AccColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Allows 0 through 4. For example, 3 is stored, while 5 or 10 only shows the
                ' message and leaves the column unchanged.
                Dim MyValueList As String = "0|1|2|3|4"
                If MyValueList.Contains(value.ToString()) Then
                    SetField(Of Int16)(Me(dt750_450.W8_Calc_AccColumn), value, dt750_450.W8_Calc_AccColumn.ColumnName)
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W8_Calc_Acc della tabella 750_450", value.ToString))
                End If
            End Set
        End Property



        ''' <summary>
        ''' W8_Imposta is an Int64 column like W8_CreIRESDaRX and W8_CreDimAcc. The instalment and
        ''' total amounts below are Decimal, so code that combines them must convert between the two
        ''' types.
        ''' </summary>
        Public Property W8_Imposta() As Int64
            Get
                Return GetFieldlong(Of Object)(Me(dt750_450.W8_ImpostaColumn), dt750_450.W8_ImpostaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Int64)(Me(dt750_450.W8_ImpostaColumn), value, dt750_450.W8_ImpostaColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_Imposta(ByVal bolNegative As Boolean) As Int64
            Return GetFieldlong(Of Object)(Me(dt750_450.W8_ImpostaColumn), dt750_450.W8_ImpostaColumn.ColumnName, bolNegative)
        End Function


        ''' <summary>
        ''' W8_AccTot is stored exactly as assigned. Nothing in this class keeps it equal to W8_IAcc
        ''' plus W8_IIAcc, so whoever sets one of them must keep the others consistent.
        ''' </summary>
        Public Property W8_AccTot() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_AccTotColumn), dt750_450.W8_AccTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_AccTotColumn), value, dt750_450.W8_AccTotColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_AccTot(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W8_AccTotColumn), dt750_450.W8_AccTotColumn.ColumnName, bolNegative)
        End Function


        Public Property W8_IAcc() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccColumn), dt750_450.W8_IAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IAccColumn), value, dt750_450.W8_IAccColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_IAcc(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccColumn), dt750_450.W8_IAccColumn.ColumnName, bolNegative)
        End Function


        Public Property W8_IAccDaVers() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccDaVersColumn), dt750_450.W8_IAccDaVersColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IAccDaVersColumn), value, dt750_450.W8_IAccDaVersColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_IAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccDaVersColumn), dt750_450.W8_IAccDaVersColumn.ColumnName, bolNegative)
        End Function


        Public Property W8_IIAcc() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccColumn), dt750_450.W8_IIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IIAccColumn), value, dt750_450.W8_IIAccColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_IIAcc(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccColumn), dt750_450.W8_IIAccColumn.ColumnName, bolNegative)
        End Function


        Public Property W8_IIAccDaVers() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccDaVersColumn), dt750_450.W8_IIAccDaVersColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IIAccDaVersColumn), value, dt750_450.W8_IIAccDaVersColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_IIAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccDaVersColumn), dt750_450.W8_IIAccDaVersColumn.ColumnName, bolNegative)
        End Function


        ''' <summary>
        ''' String columns have no get_ variant and no allowed-value check. Whatever is assigned,
        ''' including Nothing, goes to SetField unchecked.
        ''' </summary>
        Public Property W8_IAccDaVers_Vers() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_450.W8_IAccDaVers_VersColumn), dt750_450.W8_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_450.W8_IAccDaVers_VersColumn), value, dt750_450.W8_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property


        Public Property W8_IrpCre() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IrpCreColumn), dt750_450.W8_IrpCreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IrpCreColumn), value, dt750_450.W8_IrpCreColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_IrpCre(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W8_IrpCreColumn), dt750_450.W8_IrpCreColumn.ColumnName, bolNegative)
        End Function


        ''' <summary>
        ''' W8_DaVersare is not derived here from W8_Imposta, W8_IrpCre or the instalments. It holds
        ''' only what the calculating code last assigned.
        ''' </summary>
        Public Property W8_DaVersare() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_DaVersareColumn), dt750_450.W8_DaVersareColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_DaVersareColumn), value, dt750_450.W8_DaVersareColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_DaVersare(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W8_DaVersareColumn), dt750_450.W8_DaVersareColumn.ColumnName, bolNegative)
        End Function


        ''' <summary>
        ''' W8_Ridetermina_I and W8_Ridetermina are separate columns. Setting one never changes the
        ''' other.
        ''' </summary>
        Public Property W8_Ridetermina_I() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_450.W8_Ridetermina_IColumn), dt750_450.W8_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_450.W8_Ridetermina_IColumn), value, dt750_450.W8_Ridetermina_IColumn.ColumnName)
            End Set
        End Property


        Public Property W8_Ridetermina() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_450.W8_RideterminaColumn), dt750_450.W8_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_450.W8_RideterminaColumn), value, dt750_450.W8_RideterminaColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' W8_AccRid and the W8_…Rid instalment columns below are stored independently of the
        ''' non-recalculated W8_IAcc and W8_IIAcc values. Writing one set leaves the other
        ''' untouched.
        ''' </summary>
        Public Property W8_AccRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_AccRidColumn), dt750_450.W8_AccRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_AccRidColumn), value, dt750_450.W8_AccRidColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_AccRid(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W8_AccRidColumn), dt750_450.W8_AccRidColumn.ColumnName, bolNegative)
        End Function


        Public Property W8_IAccDovRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccDovRidColumn), dt750_450.W8_IAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IAccDovRidColumn), value, dt750_450.W8_IAccDovRidColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccDovRidColumn), dt750_450.W8_IAccDovRidColumn.ColumnName, bolNegative)
        End Function


        Public Property W8_IIAccDovRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccDovRidColumn), dt750_450.W8_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IIAccDovRidColumn), value, dt750_450.W8_IIAccDovRidColumn.ColumnName)

            End Set
        End Property
        Public Function get_W8_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccDovRidColumn), dt750_450.W8_IIAccDovRidColumn.ColumnName, bolNegative)
        End Function


        ''' <summary>
        ''' Reading this property gives the same result as reading the column with bolNegative set
        ''' to False.
        ''' </summary>
        Public Property W8_IAccDaVersRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccDaVersRidColumn), dt750_450.W8_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IAccDaVersRidColumn), value, dt750_450.W8_IAccDaVersRidColumn.ColumnName)

            End Set
        End Property


    End Class


End Class
