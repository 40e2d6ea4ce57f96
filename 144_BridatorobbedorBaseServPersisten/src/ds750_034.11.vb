Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data.SqlClient

Partial Public Class ds750_034
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' The parameterless getter is the same read as CreImp(False). Writes can only go through
        ''' this property, because the overload that takes bolNegative has no setter.
        ''' </summary>
        Public Property CreImp As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.CreImpColumn), Me.dt750_034.CreImpColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.CreImpColumn), value, dt750_034.CreImpColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Reads the same column as CreImp, with bolNegative handed unchanged to GetFieldDec. Every
        ''' decimal field in this row follows the same pair of a read-write property and a read-only
        ''' overload.
        ''' </summary>
        Public ReadOnly Property CreImp(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.CreImpColumn), Me.dt750_034.CreImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR30 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IR30Column), Me.dt750_034.IR30Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IR30Column), value, dt750_034.IR30Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IR30(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IR30Column), Me.dt750_034.IR30Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Prato has no allowed-value check, so any string the caller supplies goes straight to
        ''' SetField.
        ''' </summary>
        Public Property Prato As String
            Get
                Return GetFieldString(Me(Me.dt750_034.PratoColumn), Me.dt750_034.PratoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_034.PratoColumn), value, dt750_034.PratoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The accepted codes are 0 to 6, the same list used by W_CalcCredIRES and W8_CalcCredIRES.
        ''' If the list of codes changes, the three string literals have to be changed together.
        ''' </summary>
        Public Property W2_CalcCredIRES As Int16
            Get
                Return GetFieldShort(Me(Me.dt750_034.W2_CalcCredIRESColumn), Me.dt750_034.W2_CalcCredIRESColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Contains is a substring test on the pipe-separated list. Int16.ToString yields
                ' only digits with an optional leading minus sign, and every listed code is a
                ' single digit between pipes. So only 0 through 6 can match: 7, 10 and -1 are all
                ' rejected.
                If Not "0|1|2|3|4|5|6".Contains(value.ToString()) Then
                    ' A rejected value leaves the column as it was and raises no exception. A
                    ' caller that needs to know whether the write happened has to read the
                    ' property back. MsgBox does not return until the user closes it.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W2_CalcCredIRES della tabella 750_034", value.ToString()))
                Else
                    SetField(Me(dt750_034.W2_CalcCredIRESColumn), value, dt750_034.W2_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property W_CalcCredIRES As Int16
            Get
                Return GetFieldShort(Me(Me.dt750_034.W_CalcCredIRESColumn), Me.dt750_034.W_CalcCredIRESColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Same list and the same reject path as W2_CalcCredIRES. Only the column named in
                ' the message differs.
                If Not "0|1|2|3|4|5|6".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W_CalcCredIRES della tabella 750_034", value.ToString()))
                Else
                    SetField(Me(dt750_034.W_CalcCredIRESColumn), value, dt750_034.W_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property W8_CalcCredIRES As Int16
            Get
                Return GetFieldShort(Me(Me.dt750_034.W8_CalcCredIRESColumn), Me.dt750_034.W8_CalcCredIRESColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Same list and the same reject path as W2_CalcCredIRES. The message names
                ' W8_CalcCredIRES so the user can tell which field refused the value.
                If Not "0|1|2|3|4|5|6".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W8_CalcCredIRES della tabella 750_034", value.ToString()))
                Else
                    SetField(Me(dt750_034.W8_CalcCredIRESColumn), value, dt750_034.W8_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property TipoCalcolo As Int16
            Get
                Return GetFieldShort(Me(Me.dt750_034.TipoCalcoloColumn), Me.dt750_034.TipoCalcoloColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Only 0, 1 or 2 are stored in TipoCalcolo. By the same single-digit reasoning,
                ' inputs such as 12 or 20 find no match and produce the message.
                If Not "0|1|2".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoCalcolo della tabella 750_034", value.ToString()))
                Else
                    SetField(Me(dt750_034.TipoCalcoloColumn), value, dt750_034.TipoCalcoloColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property Calc_RavvAcc As Int16
            Get
                Return GetFieldShort(Me(Me.dt750_034.Calc_RavvAccColumn), Me.dt750_034.Calc_RavvAccColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Calc_RavvAcc keeps only 0 or 1. Any other value, 2 included, shows the message
                ' and leaves the stored value untouched.
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_RavvAcc della tabella 750_034", value.ToString()))
                Else
                    SetField(Me(dt750_034.Calc_RavvAccColumn), value, dt750_034.Calc_RavvAccColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The IRAP advance amounts from here through R_IIAccIrap_Prec have no range check in their
        ''' setters. Whatever decimal is given is handed to SetField as is.
        ''' </summary>
        Public Property IAccIrap_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrap_PrecColumn), Me.dt750_034.IAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IAccIrap_PrecColumn), value, dt750_034.IAccIrap_PrecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as IAccIrap_Prec. Calling IAccIrap_Prec(False) gives the same result as the
        ''' parameterless getter.
        ''' </summary>
        Public ReadOnly Property IAccIrap_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrap_PrecColumn), Me.dt750_034.IAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IIAccIrap_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrap_PrecColumn), Me.dt750_034.IIAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IIAccIrap_PrecColumn), value, dt750_034.IIAccIrap_PrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IIAccIrap_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrap_PrecColumn), Me.dt750_034.IIAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IAccIrapVers_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrapVers_PrecColumn), Me.dt750_034.IAccIrapVers_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IAccIrapVers_PrecColumn), value, dt750_034.IAccIrapVers_PrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IAccIrapVers_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrapVers_PrecColumn), Me.dt750_034.IAccIrapVers_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IIAccIrapVers_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrapVers_PrecColumn), Me.dt750_034.IIAccIrapVers_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IIAccIrapVers_PrecColumn), value, dt750_034.IIAccIrapVers_PrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IIAccIrapVers_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrapVers_PrecColumn), Me.dt750_034.IIAccIrapVers_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IAccIrap_Ric As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrap_RicColumn), Me.dt750_034.IAccIrap_RicColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IAccIrap_RicColumn), value, dt750_034.IAccIrap_RicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IAccIrap_Ric(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrap_RicColumn), Me.dt750_034.IAccIrap_RicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IIAccIrap_Ric As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrap_RicColumn), Me.dt750_034.IIAccIrap_RicColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IIAccIrap_RicColumn), value, dt750_034.IIAccIrap_RicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IIAccIrap_Ric(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrap_RicColumn), Me.dt750_034.IIAccIrap_RicColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The R_ prefixed fields are separate columns from IAccIrap_Prec and IIAccIrap_Prec.
        ''' Writing one of them does not change the other.
        ''' </summary>
        Public Property R_IAccIrap_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.R_IAccIrap_PrecColumn), Me.dt750_034.R_IAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.R_IAccIrap_PrecColumn), value, dt750_034.R_IAccIrap_PrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R_IAccIrap_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.R_IAccIrap_PrecColumn), Me.dt750_034.R_IAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R_IIAccIrap_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.R_IIAccIrap_PrecColumn), Me.dt750_034.R_IIAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.R_IIAccIrap_PrecColumn), value, dt750_034.R_IIAccIrap_PrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R_IIAccIrap_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.R_IIAccIrap_PrecColumn), Me.dt750_034.R_IIAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The substitute-tax amounts below follow the same pattern. There is no check in the
        ''' setter, and on read bolNegative is passed straight through to GetFieldDec.
        ''' </summary>
        Public Property ImpSostQ96 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ96Column), Me.dt750_034.ImpSostQ96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSostQ96Column), value, dt750_034.ImpSostQ96Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ96(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ96Column), Me.dt750_034.ImpSostQ96Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q96 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q96Column), Me.dt750_034.ImpSost24_Q96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSost24_Q96Column), value, dt750_034.ImpSost24_Q96Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q96(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q96Column), Me.dt750_034.ImpSost24_Q96Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q97 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q97Column), Me.dt750_034.ImpSost24_Q97Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSost24_Q97Column), value, dt750_034.ImpSost24_Q97Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q97(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q97Column), Me.dt750_034.ImpSost24_Q97Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSost23_Q92Min3_3, ImpSost23_Q92Sup3_5 and ImpSost23_Q92Sup3_6 are three distinct
        ''' columns. A value written to one is never copied to the others by this row.
        ''' </summary>
        Public Property ImpSost23_Q92Min3_3 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Min3_3Column), Me.dt750_034.ImpSost23_Q92Min3_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSost23_Q92Min3_3Column), value, dt750_034.ImpSost23_Q92Min3_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92Min3_3(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Min3_3Column), Me.dt750_034.ImpSost23_Q92Min3_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q92Sup3_5 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_5Column), Me.dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSost23_Q92Sup3_5Column), value, dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92Sup3_5(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_5Column), Me.dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q92Sup3_6 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_6Column), Me.dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSost23_Q92Sup3_6Column), value, dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92Sup3_6(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_6Column), Me.dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
