Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_006Row

        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This read-only form passes the caller's flag through to GetFieldlong, which decides how
        ''' a negative stored amount comes back. It has no setter, so it can only be read.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdIAVI9(bolNegative As Boolean) As Long
            Get
                ' The cell is read through the row indexer before GetFieldlong runs. On a deleted
                ' row that read raises DeletedRowInaccessibleException, whatever the helper would
                ' do with the value.
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI9Column), Me.dtBIL_006.RiepCopPerdIAVI9Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The parameterless getter always passes False for the negative flag. So
        ''' RiepCopPerdIIAVI9() and RiepCopPerdIIAVI9(False) return the same value, and only the
        ''' overload that takes the flag can ask for True.
        ''' </summary>
        Public Property RiepCopPerdIIAVI9() As Long
            Get
                ' Each accessor names bridator column twice, once for the cell and once for the column
                ' name. When copying a block to add a field, change both, or the helper gets the
                ' value of one column under the name of another.
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI9Column), Me.dtBIL_006.RiepCopPerdIIAVI9Column.ColumnName, False)
            End Get

            Set(value As Long)
                ' SetField gets the current cell value and the column name, not the DataColumn
                ' itself. The name matches the cell only because both come from the same column
                ' property of dtBIL_006.
                SetField(Me(Me.dtBIL_006.RiepCopPerdIIAVI9Column), value, Me.dtBIL_006.RiepCopPerdIIAVI9Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic picks this overload only when an argument is given. Assigning to
        ''' RiepCopPerdIIAVI9(x) does not compile because this form has no setter, so writes must
        ''' use the parameterless property.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdIIAVI9(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI9Column), Me.dtBIL_006.RiepCopPerdIIAVI9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIIAVI9() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI9Column), Me.dtBIL_006.RiepCopPerdIIIAVI9Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAVI9Column), value, Me.dtBIL_006.RiepCopPerdIIIAVI9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI9(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI9Column), Me.dtBIL_006.RiepCopPerdIIIAVI9Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The RiepAltre fields keep the same pair as the RiepCopPerd fields. One is read/write
        ''' with the flag fixed to False, and the other is a read-only overload that forwards the
        ''' flag.
        ''' </summary>
        Public Property RiepAltreAVI9() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI9Column), Me.dtBIL_006.RiepAltreAVI9Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepAltreAVI9Column), value, Me.dtBIL_006.RiepAltreAVI9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreAVI9(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI9Column), Me.dtBIL_006.RiepAltreAVI9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIAVI9() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI9Column), Me.dtBIL_006.RiepAltreIAVI9Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepAltreIAVI9Column), value, Me.dtBIL_006.RiepAltreIAVI9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIAVI9(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI9Column), Me.dtBIL_006.RiepAltreIAVI9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIAVI9() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI9Column), Me.dtBIL_006.RiepAltreIIAVI9Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepAltreIIAVI9Column), value, Me.dtBIL_006.RiepAltreIIAVI9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIAVI9(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI9Column), Me.dtBIL_006.RiepAltreIIAVI9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIIAVI9() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI9Column), Me.dtBIL_006.RiepAltreIIIAVI9Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepAltreIIIAVI9Column), value, Me.dtBIL_006.RiepAltreIIIAVI9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIIAVI9(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI9Column), Me.dtBIL_006.RiepAltreIIIAVI9Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text fields have no negative-flag overload, and GetFieldString takes only the cell value
        ''' and the column name. The setter stores the string through the same SetField call used
        ''' for the amounts.
        ''' </summary>
        Public Property OrigineAVI10() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_006.OrigineAVI10Column), Me.dtBIL_006.OrigineAVI10Column.ColumnName)
            End Get

            Set(value As String)
                SetField(Me(Me.dtBIL_006.OrigineAVI10Column), value, Me.dtBIL_006.OrigineAVI10Column.ColumnName)
            End Set
        End Property

        Public Property PossibAVI10() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_006.PossibAVI10Column), Me.dtBIL_006.PossibAVI10Column.ColumnName)
            End Get

            Set(value As String)
                SetField(Me(Me.dtBIL_006.PossibAVI10Column), value, Me.dtBIL_006.PossibAVI10Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Quota amounts follow the same rule as the other Long fields. The getter fixes the flag
        ''' to False and the setter passes the Long to SetField without changing it.
        ''' </summary>
        Public Property QuotaAVI10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.QuotaAVI10Column), Me.dtBIL_006.QuotaAVI10Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.QuotaAVI10Column), value, Me.dtBIL_006.QuotaAVI10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaAVI10(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.QuotaAVI10Column), Me.dtBIL_006.QuotaAVI10Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The AVI10 group repeats the AVI9 layout, with the RiepCopPerd and RiepAltre amounts each
        ''' in a plain, I, II and III variant. Every Long field has both a read/write property and a
        ''' flag overload.
        ''' </summary>
        Public Property RiepCopPerdAVI10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI10Column), Me.dtBIL_006.RiepCopPerdAVI10Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepCopPerdAVI10Column), value, Me.dtBIL_006.RiepCopPerdAVI10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdAVI10(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI10Column), Me.dtBIL_006.RiepCopPerdAVI10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIAVI10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI10Column), Me.dtBIL_006.RiepCopPerdIAVI10Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepCopPerdIAVI10Column), value, Me.dtBIL_006.RiepCopPerdIAVI10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIAVI10(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI10Column), Me.dtBIL_006.RiepCopPerdIAVI10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIAVI10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI10Column), Me.dtBIL_006.RiepCopPerdIIAVI10Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepCopPerdIIAVI10Column), value, Me.dtBIL_006.RiepCopPerdIIAVI10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI10(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI10Column), Me.dtBIL_006.RiepCopPerdIIAVI10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIIAVI10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI10Column), Me.dtBIL_006.RiepCopPerdIIIAVI10Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAVI10Column), value, Me.dtBIL_006.RiepCopPerdIIIAVI10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI10(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI10Column), Me.dtBIL_006.RiepCopPerdIIIAVI10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreAVI10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI10Column), Me.dtBIL_006.RiepAltreAVI10Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepAltreAVI10Column), value, Me.dtBIL_006.RiepAltreAVI10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreAVI10(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI10Column), Me.dtBIL_006.RiepAltreAVI10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIAVI10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI10Column), Me.dtBIL_006.RiepAltreIAVI10Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepAltreIAVI10Column), value, Me.dtBIL_006.RiepAltreIAVI10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIAVI10(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI10Column), Me.dtBIL_006.RiepAltreIAVI10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIAVI10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI10Column), Me.dtBIL_006.RiepAltreIIAVI10Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepAltreIIAVI10Column), value, Me.dtBIL_006.RiepAltreIIAVI10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIAVI10(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI10Column), Me.dtBIL_006.RiepAltreIIAVI10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIIAVI10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI10Column), Me.dtBIL_006.RiepAltreIIIAVI10Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepAltreIIIAVI10Column), value, Me.dtBIL_006.RiepAltreIIIAVI10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIIAVI10(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI10Column), Me.dtBIL_006.RiepAltreIIIAVI10Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The AVI11 group starts with the same two string fields as AVI10, followed by Quota and
        ''' the RiepCopPerd amounts with the same two overloads each.
        ''' </summary>
        Public Property OrigineAVI11() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_006.OrigineAVI11Column), Me.dtBIL_006.OrigineAVI11Column.ColumnName)
            End Get

            Set(value As String)
                SetField(Me(Me.dtBIL_006.OrigineAVI11Column), value, Me.dtBIL_006.OrigineAVI11Column.ColumnName)
            End Set
        End Property

        Public Property PossibAVI11() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_006.PossibAVI11Column), Me.dtBIL_006.PossibAVI11Column.ColumnName)
            End Get

            Set(value As String)
                SetField(Me(Me.dtBIL_006.PossibAVI11Column), value, Me.dtBIL_006.PossibAVI11Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Both the setter and the parameterless getter reach the column only through dtBIL_006. So
        ''' a row whose table lacks QuotaAVI11Column cannot use either accessor.
        ''' </summary>
        Public Property QuotaAVI11() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.QuotaAVI11Column), Me.dtBIL_006.QuotaAVI11Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.QuotaAVI11Column), value, Me.dtBIL_006.QuotaAVI11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaAVI11(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.QuotaAVI11Column), Me.dtBIL_006.QuotaAVI11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdAVI11() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI11Column), Me.dtBIL_006.RiepCopPerdAVI11Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepCopPerdAVI11Column), value, Me.dtBIL_006.RiepCopPerdAVI11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdAVI11(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI11Column), Me.dtBIL_006.RiepCopPerdAVI11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIAVI11() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI11Column), Me.dtBIL_006.RiepCopPerdIAVI11Column.ColumnName, False)
            End Get

            Set(value As Long)
                SetField(Me(Me.dtBIL_006.RiepCopPerdIAVI11Column), value, Me.dtBIL_006.RiepCopPerdIAVI11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIAVI11(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI11Column), Me.dtBIL_006.RiepCopPerdIAVI11Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
