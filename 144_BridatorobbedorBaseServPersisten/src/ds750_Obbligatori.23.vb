#If Not Versione_Light Then
Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' Every accessor in this row reaches bridator column through this table reference. It must be
        ''' assigned before any property is read or written, or each access fails on a Nothing
        ''' reference.
        ''' </summary>
        Private dt750_034 As _750_034DataTable

        ''' <summary>
        ''' Amount columns are Int64 and read through GetFieldlong. The parameterless getter always
        ''' passes False as the flag, so it matches the indexed overload called with False.
        ''' </summary>
        Public Property X21Ecc() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X21EccColumn), dt750_034.X21EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                ' Amount setters pass the value to SetField with no check of their own, unlike the
                ' code setters further down, which filter before storing.
                SetField(Of Int64)(Me(dt750_034.X21EccColumn), Value, dt750_034.X21EccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only, and writes go through the parameterless property. It hands
        ''' the caller's flag straight to GetFieldlong for the same column, so both forms read one
        ''' stored value.
        ''' </summary>
        Public ReadOnly Property X21Ecc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X21EccColumn), dt750_034.X21EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X21Rimb() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X21RimbColumn), dt750_034.X21RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X21RimbColumn), Value, dt750_034.X21RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X21Rimb(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X21RimbColumn), dt750_034.X21RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24_DI() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24_DIColumn), dt750_034.X24_DIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24_DIColumn), Value, dt750_034.X24_DIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24_DI(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24_DIColumn), dt750_034.X24_DIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24_DaRW() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24_DaRWColumn), dt750_034.X24_DaRWColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24_DaRWColumn), Value, dt750_034.X24_DaRWColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24_DaRW(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24_DaRWColumn), dt750_034.X24_DaRWColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24Debito() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24DebitoColumn), dt750_034.X24DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24DebitoColumn), Value, dt750_034.X24DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24Debito(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24DebitoColumn), dt750_034.X24DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24Cred() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24CredColumn), dt750_034.X24CredColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24CredColumn), Value, dt750_034.X24CredColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24Cred(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24CredColumn), dt750_034.X24CredColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24Ecc() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24EccColumn), dt750_034.X24EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24EccColumn), Value, dt750_034.X24EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24Ecc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24EccColumn), dt750_034.X24EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24Rimb() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24RimbColumn), dt750_034.X24RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24RimbColumn), Value, dt750_034.X24RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24Rimb(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24RimbColumn), dt750_034.X24RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24Comp() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24CompColumn), dt750_034.X24CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24CompColumn), Value, dt750_034.X24CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24Comp(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24CompColumn), dt750_034.X24CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25_DI() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25_DIColumn), dt750_034.X25_DIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25_DIColumn), Value, dt750_034.X25_DIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25_DI(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25_DIColumn), dt750_034.X25_DIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25_DaRW() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25_DaRWColumn), dt750_034.X25_DaRWColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25_DaRWColumn), Value, dt750_034.X25_DaRWColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25_DaRW(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25_DaRWColumn), dt750_034.X25_DaRWColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25Debito() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25DebitoColumn), dt750_034.X25DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25DebitoColumn), Value, dt750_034.X25DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25Debito(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25DebitoColumn), dt750_034.X25DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25Cred() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25CredColumn), dt750_034.X25CredColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25CredColumn), Value, dt750_034.X25CredColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25Cred(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25CredColumn), dt750_034.X25CredColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25Ecc() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25EccColumn), dt750_034.X25EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25EccColumn), Value, dt750_034.X25EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25Ecc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25EccColumn), dt750_034.X25EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25Rimb() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25RimbColumn), dt750_034.X25RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25RimbColumn), Value, dt750_034.X25RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25Rimb(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25RimbColumn), dt750_034.X25RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25Comp() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25CompColumn), dt750_034.X25CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25CompColumn), Value, dt750_034.X25CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25Comp(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25CompColumn), dt750_034.X25CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Setting X24Comp or X25Comp does not touch this total. In this row it changes only when
        ''' it is assigned directly.
        ''' </summary>
        Public Property SezIITotComp() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.SezIITotCompColumn), dt750_034.SezIITotCompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.SezIITotCompColumn), Value, dt750_034.SezIITotCompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SezIITotComp(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.SezIITotCompColumn), dt750_034.SezIITotCompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Counts and codes are Int16 and read through GetFieldShort, which takes no sign flag, so
        ''' these columns have no negative-reading overload.
        ''' </summary>
        Public Property NumRighi_SezII() As Int16
            Get
                Return GetFieldShort(Me(dt750_034.NumRighi_SezIIColumn), dt750_034.NumRighi_SezIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Of Int16)(Me(dt750_034.NumRighi_SezIIColumn), Value, dt750_034.NumRighi_SezIIColumn.ColumnName)
            End Set
        End Property

        Public Property UtiCreQuaRQ() As Int16
            Get
                Return GetFieldShort(Me(dt750_034.UtiCreQuaRQColumn), dt750_034.UtiCreQuaRQColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' This is a substring test on the pipe-separated list, not a numeric range check.
                ' Int16.ToString only ever produces digits with an optional leading minus and
                ' never a pipe, so only the single-digit codes listed can match. For example, 12
                ' becomes "12", which does not occur in "0|1|2|3|4|5|6", and -1 becomes "-1",
                ' which does not occur either. To add a two-digit code, change the test itself,
                ' because appending it to the string is not enough.
                If Not "0|1|2|3|4|5|6".Contains(Value.ToString) Then
                    ' The text names both the column and the table, so the user can tell which
                    ' combo refused the value.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna UtiCreQuaRQ della tabella 750_034", Value.ToString))
                    ' Leaving here skips SetField. A rejected code therefore keeps whatever value
                    ' the column already held and throws no exception. The message box is the only
                    ' sign the caller gets that the assignment was refused.
                    Exit Property
                End If
                SetField(Of Int16)(Me(dt750_034.UtiCreQuaRQColumn), Value, dt750_034.UtiCreQuaRQColumn.ColumnName)
            End Set
        End Property

        Public Property UtiCreAltri_I() As Int16
            Get
                Return GetFieldShort(Me(dt750_034.UtiCreAltri_IColumn), dt750_034.UtiCreAltri_IColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Same substring test with codes 0 to 4. Here 5 and 6 are refused even though
                ' UtiCreQuaRQ accepts them.
                If Not "0|1|2|3|4".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna UtiCreAltri_I della tabella 750_034", Value.ToString))
                    Exit Property
                End If
                SetField(Of Int16)(Me(dt750_034.UtiCreAltri_IColumn), Value, dt750_034.UtiCreAltri_IColumn.ColumnName)
            End Set
        End Property

        Public Property UtiCreAltri_III() As Int16
            Get
                Return GetFieldShort(Me(dt750_034.UtiCreAltri_IIIColumn), dt750_034.UtiCreAltri_IIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Same substring test, allowing codes 0 to 3 only.
                If Not "0|1|2|3".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna UtiCreAltri_III della tabella 750_034", Value.ToString))
                    Exit Property
                End If
                SetField(Of Int16)(Me(dt750_034.UtiCreAltri_IIIColumn), Value, dt750_034.UtiCreAltri_IIIColumn.ColumnName)
            End Set
        End Property

        Public Property ModCompInt() As Int16
            Get
                Return GetFieldShort(Me(dt750_034.ModCompIntColumn), dt750_034.ModCompIntColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Same substring test, allowing codes 0 to 2 only.
                If Not "0|1|2".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ModCompInt della tabella 750_034", Value.ToString))
                    Exit Property
                End If
                SetField(Of Int16)(Me(dt750_034.ModCompIntColumn), Value, dt750_034.ModCompIntColumn.ColumnName)
            End Set
        End Property

        Public Property SezII_EccCre() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.SezII_EccCreColumn), dt750_034.SezII_EccCreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.SezII_EccCreColumn), Value, dt750_034.SezII_EccCreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SezII_EccCre(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.SezII_EccCreColumn), dt750_034.SezII_EccCreColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike the other amounts, this column has only the parameterless form, so reading it
        ''' always passes False as the flag.
        ''' </summary>
        Public Property SezII_Rimb() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.SezII_RimbColumn), dt750_034.SezII_RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.SezII_RimbColumn), Value, dt750_034.SezII_RimbColumn.ColumnName)
            End Set
        End Property

    End Class
End Class
#End If
