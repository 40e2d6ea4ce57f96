Imports Bridator.Framework.Base

Partial Public Class ds750_027
    Inherits Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The S11 flags are Short fields that the setter limits to the listed values. The getter
        ''' applies no such check, so a value stored by any other route is returned as it is.
        ''' </summary>
        Public Property S11_SocNonOp() As Short
            Get
                Dim col As DataColumn = dt750_027.S11_SocNonOpColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.S11_SocNonOpColumn.ColumnName)
                ' The value in obj is written back after the read, so every get also assigns the
                ' column. The table's ColumnChanging and ColumnChanged events fire on a plain
                ' read, and whatever GetFieldShort leaves in obj becomes the stored value.
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim strValues As String = ""
                ' Allowed values are separated by "|". The substring test below stays exact only
                ' while every entry here is a single digit.
                strValues = "0|1|2|3"
                ' Membership is a substring test on the decimal text. It is exact here only
                ' because each allowed entry is a single digit between separators. For example, 3
                ' passes, while 10 and -1 fail because neither "10" nor "-1" occurs in "0|1|2|3".
                ' An entry whose text contains another number's text would let that number through
                ' as well.
                If Not strValues.Contains(value.ToString) Then
                    ' A rejected value is reported only through a modal message box, and the
                    ' setter then exits without writing. Callers get no exception and the column
                    ' keeps bridator previous value. The box blocks the calling thread until it is
                    ' dismissed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_SocNonOp della tabella 750_027", value.ToString))
                    ' Leaves before the column is read or assigned, so a rejected value causes no
                    ' column event and no change to the row state.
                    Exit Property
                End If

                Dim col As DataColumn = dt750_027.S11_SocNonOpColumn
                ' The current cell is read first so SetField receives the existing value in obj.
                ' The cell is then replaced with whatever obj holds afterwards, and the column
                ' events fire on that assignment.
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.S11_SocNonOpColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public Property S11_Irap() As Short
            Get
                Dim col As DataColumn = dt750_027.S11_IrapColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.S11_IrapColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim strValues As String = ""
                strValues = "0|1|2|3"
                If Not strValues.Contains(value.ToString) Then
                    ' The column name inside the message is fixed text, so renaming the column
                    ' does not change what the user is shown.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_Irap della tabella 750_027", value.ToString))
                    Exit Property
                End If

                Dim col As DataColumn = dt750_027.S11_IrapColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.S11_IrapColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public Property S11_IVA() As Short
            Get
                Dim col As DataColumn = dt750_027.S11_IVAColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.S11_IVAColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim strValues As String = ""
                strValues = "0|1|2|3"
                If Not strValues.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_IVA della tabella 750_027", value.ToString))
                    Exit Property
                End If

                Dim col As DataColumn = dt750_027.S11_IVAColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.S11_IVAColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public Property S11_CasiPar() As Short
            Get
                Dim col As DataColumn = dt750_027.S11_CasiParColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.S11_CasiParColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim strValues As String = ""
                ' This list allows only 0, 1 and 2, while the other S11 flags also accept 3; a 3
                ' is rejected here with the message box.
                strValues = "0|1|2"
                If Not strValues.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_CasiPar della tabella 750_027", value.ToString))
                    Exit Property
                End If

                Dim col As DataColumn = dt750_027.S11_CasiParColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.S11_CasiParColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        ''' <summary>
        ''' Day counts have no allowed-value check and no signed read. Any Short, including zero and
        ''' negatives, is stored as given.
        ''' </summary>
        Public Property AnnoPrec3_GG() As Short
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_GGColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.AnnoPrec3_GGColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim col As DataColumn = dt750_027.AnnoPrec3_GGColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_GGColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        ''' <summary>
        ''' This getter reads the amount without passing a sign option. The overload that takes
        ''' bolNegative reads the same cell.
        ''' </summary>
        Public Property AnnoPrec3_Beni() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_BeniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_BeniColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                ' Amounts have no allowed-value check, so any Long, including zero and negatives,
                ' is stored as given.
                Dim col As DataColumn = dt750_027.AnnoPrec3_BeniColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_BeniColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        ''' <summary>
        ''' Reads the same column as AnnoPrec3_Beni; bolNegative is only handed on to GetFieldLong.
        ''' This overload is read-only, so writes go through the parameterless property. Like the
        ''' plain getter, it writes the cell back after reading, so the column events fire here too.
        ''' </summary>
        Public ReadOnly Property AnnoPrec3_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_BeniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_BeniColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_ImmA10() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmA10Column
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmA10Column.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmA10Column
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_ImmA10Column.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmA10Column
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmA10Column.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_ImmAb() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmAbColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmAbColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmAbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_ImmAbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmAbColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmAbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_Imm() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_ImmColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ImmColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ImmColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_Altre() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_AltreColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_AltreColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_AltreColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_AltreColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_AltreColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_AltreColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_Ricavi() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_RicaviColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_RicaviColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_RicaviColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_RicaviColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_RicaviColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_RicaviColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_IncRim() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_IncRimColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_IncRimColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_IncRimColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_IncRimColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_IncRimColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_IncRimColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_Prov() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ProvColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ProvColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_ProvColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_ProvColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ProvColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ProvColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec3_Comuni() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ComuniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ComuniColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec3_ComuniColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec3_ComuniColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec3_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec3_ComuniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec3_ComuniColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        ''' <summary>
        ''' As with AnnoPrec3_GG, there is no range check and no signed read.
        ''' </summary>
        Public Property AnnoPrec2_GG() As Short
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_GGColumn
                Dim obj As Object = Me(col)
                Dim res As Short = GetFieldShort(obj, dt750_027.AnnoPrec2_GGColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Short)
                Dim col As DataColumn = dt750_027.AnnoPrec2_GGColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_GGColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public Property AnnoPrec2_Beni() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_BeniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_BeniColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_BeniColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_BeniColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_BeniColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_BeniColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_ImmA10() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmA10Column
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmA10Column.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmA10Column
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_ImmA10Column.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmA10Column
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmA10Column.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_ImmAb() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmAbColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmAbColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmAbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_ImmAbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmAbColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmAbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_Imm() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_ImmColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ImmColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ImmColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_Altre() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_AltreColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_AltreColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_AltreColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_AltreColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_AltreColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_AltreColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_Ricavi() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_RicaviColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_RicaviColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_RicaviColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_RicaviColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_RicaviColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_RicaviColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        Public Property AnnoPrec2_IncRim() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_IncRimColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_IncRimColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_IncRimColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_IncRimColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        Public ReadOnly Property AnnoPrec2_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_IncRimColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_IncRimColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return res
            End Get
        End Property

        ''' <summary>
        ''' Unlike the other amounts in this row, this one has no overload that takes bolNegative,
        ''' so only the unsigned read is available for it.
        ''' </summary>
        Public Property AnnoPrec2_Prov() As Long
            Get
                Dim col As DataColumn = dt750_027.AnnoPrec2_ProvColumn
                Dim obj As Object = Me(col)
                Dim res As Long = GetFieldLong(obj, dt750_027.AnnoPrec2_ProvColumn.ColumnName)
                Me(col) = obj
                Return res
            End Get
            Set(ByVal value As Long)
                Dim col As DataColumn = dt750_027.AnnoPrec2_ProvColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_027.AnnoPrec2_ProvColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

    End Class

End Class
