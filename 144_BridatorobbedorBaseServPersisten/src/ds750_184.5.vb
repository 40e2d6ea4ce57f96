Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_184
    Inherits DataSetBase

    Partial Public Class _750_184Row
        Inherits DataRowBase

#Region "Proprietà di colonna"

        ''' <summary>
        ''' Each amount has two readers sharing one name. This plain getter always passes False as
        ''' the sign flag. The ReadOnly overload below passes on the caller's bolNegative. Visual
        ''' Basic allows both because they differ only in parameters.
        ''' </summary>
        Public Property S30ValIni() As Long
            Get
                ' Me(column) is the DataRow indexer, so it reads the row's current value. On a
                ' deleted row it throws before GetFieldlong is reached.
                Return MyBase.GetFieldlong(Me(dt750_184.S30ValIniColumn()), dt750_184.S30ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Me(column) is an argument, so the current value is read before SetField runs. On
                ' a deleted row that read throws and nothing is written.
                MyBase.SetField(Me(dt750_184.S30ValIniColumn()), value, dt750_184.S30ValIniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is ReadOnly, so every assignment to S30ValIni goes through the plain
        ''' property above. bolNegative is passed to GetFieldlong as given. Passing False matches
        ''' the plain getter.
        ''' </summary>
        Public ReadOnly Property S30ValIni(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30ValIniColumn()), dt750_184.S30ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Increases follow the same pattern as S30ValIni: one plain read/write property and one
        ''' flagged read.
        ''' </summary>
        Public Property S30Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30IncrColumn()), dt750_184.S30IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S30IncrColumn()), value, dt750_184.S30IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S30Incr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30IncrColumn()), dt750_184.S30IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Decreases follow the same pattern. The flag is chosen separately for each read, so the
        ''' four amounts of one item can be read with different sign handling.
        ''' </summary>
        Public Property S30Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30DecrColumn()), dt750_184.S30DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S30DecrColumn()), value, dt750_184.S30DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S30Decr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30DecrColumn()), dt750_184.S30DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Final value follows the same pattern. Nothing here computes it from the initial value,
        ''' increases and decreases. It is read and written like any other column.
        ''' </summary>
        Public Property S30ValFin() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30ValFinColumn()), dt750_184.S30ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S30ValFinColumn()), value, dt750_184.S30ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S30ValFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S30ValFinColumn()), dt750_184.S30ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Labels go through GetFieldString, which takes no sign flag, so there is no flagged
        ''' overload for VoceBilancio.
        ''' </summary>
        Public Property S31VoceBilancio() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_184.S31VoceBilancioColumn()), dt750_184.S31VoceBilancioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(dt750_184.S31VoceBilancioColumn()), value, dt750_184.S31VoceBilancioColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The S31 group repeats the S30 layout: label, then ValIni, Incr, Decr and ValFin, each
        ''' with a plain read/write property and a flagged read.
        ''' </summary>
        Public Property S31ValIni() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31ValIniColumn()), dt750_184.S31ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S31ValIniColumn()), value, dt750_184.S31ValIniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' bolNegative is passed to GetFieldlong as given, as in the S30 overloads.
        ''' </summary>
        Public ReadOnly Property S31ValIni(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31ValIniColumn()), dt750_184.S31ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S31Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31IncrColumn()), dt750_184.S31IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S31IncrColumn()), value, dt750_184.S31IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S31Incr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31IncrColumn()), dt750_184.S31IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S31Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31DecrColumn()), dt750_184.S31DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S31DecrColumn()), value, dt750_184.S31DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S31Decr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31DecrColumn()), dt750_184.S31DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S31ValFin() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31ValFinColumn()), dt750_184.S31ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S31ValFinColumn()), value, dt750_184.S31ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S31ValFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S31ValFinColumn()), dt750_184.S31ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The S32 group has the same layout as S31. Only the column references change.
        ''' </summary>
        Public Property S32VoceBilancio() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_184.S32VoceBilancioColumn()), dt750_184.S32VoceBilancioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(dt750_184.S32VoceBilancioColumn()), value, dt750_184.S32VoceBilancioColumn.ColumnName)
            End Set
        End Property

        Public Property S32ValIni() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32ValIniColumn()), dt750_184.S32ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S32ValIniColumn()), value, dt750_184.S32ValIniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is passed on unchanged, as in the groups above.
        ''' </summary>
        Public ReadOnly Property S32ValIni(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32ValIniColumn()), dt750_184.S32ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S32Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32IncrColumn()), dt750_184.S32IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S32IncrColumn()), value, dt750_184.S32IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S32Incr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32IncrColumn()), dt750_184.S32IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S32Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32DecrColumn()), dt750_184.S32DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S32DecrColumn()), value, dt750_184.S32DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S32Decr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32DecrColumn()), dt750_184.S32DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S32ValFin() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32ValFinColumn()), dt750_184.S32ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S32ValFinColumn()), value, dt750_184.S32ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S32ValFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S32ValFinColumn()), dt750_184.S32ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The S33 group has the same layout. When adding a column, copy the plain property and bridator
        ''' flagged overload together so each amount keeps both readers.
        ''' </summary>
        Public Property S33VoceBilancio() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_184.S33VoceBilancioColumn()), dt750_184.S33VoceBilancioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(dt750_184.S33VoceBilancioColumn()), value, dt750_184.S33VoceBilancioColumn.ColumnName)
            End Set
        End Property

        Public Property S33ValIni() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33ValIniColumn()), dt750_184.S33ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S33ValIniColumn()), value, dt750_184.S33ValIniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is passed on unchanged, as in the groups above.
        ''' </summary>
        Public ReadOnly Property S33ValIni(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33ValIniColumn()), dt750_184.S33ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S33Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33IncrColumn()), dt750_184.S33IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S33IncrColumn()), value, dt750_184.S33IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S33Incr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33IncrColumn()), dt750_184.S33IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S33Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33DecrColumn()), dt750_184.S33DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S33DecrColumn()), value, dt750_184.S33DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S33Decr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33DecrColumn()), dt750_184.S33DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S33ValFin() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33ValFinColumn()), dt750_184.S33ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S33ValFinColumn()), value, dt750_184.S33ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S33ValFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S33ValFinColumn()), dt750_184.S33ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The S34 group has the same layout. Make sure each accessor names bridator own column in both
        ''' arguments, since the column and bridator ColumnName are passed separately.
        ''' </summary>
        Public Property S34VoceBilancio() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_184.S34VoceBilancioColumn()), dt750_184.S34VoceBilancioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(dt750_184.S34VoceBilancioColumn()), value, dt750_184.S34VoceBilancioColumn.ColumnName)
            End Set
        End Property

        Public Property S34ValIni() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34ValIniColumn()), dt750_184.S34ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S34ValIniColumn()), value, dt750_184.S34ValIniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is passed on unchanged, as in the groups above.
        ''' </summary>
        Public ReadOnly Property S34ValIni(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34ValIniColumn()), dt750_184.S34ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S34Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34IncrColumn()), dt750_184.S34IncrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S34IncrColumn()), value, dt750_184.S34IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S34Incr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34IncrColumn()), dt750_184.S34IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S34Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34DecrColumn()), dt750_184.S34DecrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S34DecrColumn()), value, dt750_184.S34DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S34Decr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34DecrColumn()), dt750_184.S34DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S34ValFin() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34ValFinColumn()), dt750_184.S34ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(dt750_184.S34ValFinColumn()), value, dt750_184.S34ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S34ValFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_184.S34ValFinColumn()), dt750_184.S34ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Only the label accessor for S35 is defined in this class.
        ''' </summary>
        Public Property S35VoceBilancio() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_184.S35VoceBilancioColumn()), dt750_184.S35VoceBilancioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(dt750_184.S35VoceBilancioColumn()), value, dt750_184.S35VoceBilancioColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class


End Class
