Partial Public Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Numeric field 57 is the only Val accessor here with no Cod accessor of the same number.
        ''' Fields 58 to 77 come in Cod/Val pairs. The numbers are not contiguous either, so the
        ''' fields cannot be reached by counting through a range.
        ''' </summary>
        Public Property F55_VarDimVal57() As Long
            Get
                ' Each call names the column twice: once to pick the cell and once for bridator
                ' ColumnName. Both must refer to the same column. When this pattern is copied for
                ' a new field, change every occurrence together, or the value and the name will
                ' describe different columns.
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal57Column), dt750_355.F55_VarDimVal57Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The write path takes no sign flag, so the value goes to SetField as given,
                ' whichever way it is later read. Only reads choose the sign handling, through the
                ' bolNegative overload.
                Me.SetField(Me(dt750_355.F55_VarDimVal57Column), value, dt750_355.F55_VarDimVal57Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' This overloads the read-write property by parameter. VB picks this form only when an
        ''' argument is given. bolNegative goes straight to GetFieldlong. The parameterless getter
        ''' makes the same call with False fixed, so F55_VarDimVal57 and F55_VarDimVal57(False)
        ''' always return the same value. The same holds for every Val field below.
        ''' </summary>
        ReadOnly Property F55_VarDimVal57(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal57Column), dt750_355.F55_VarDimVal57Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text codes are read through GetFieldString and take no sign flag. Only the Long fields
        ''' have the second, read-only getter.
        ''' </summary>
        Public Property F55_VarDimCod58() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod58Column), dt750_355.F55_VarDimCod58Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod58Column), value, dt750_355.F55_VarDimCod58Column.ColumnName)
            End Set
        End Property


        Public Property F55_VarDimVal58() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal58Column), dt750_355.F55_VarDimVal58Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal58Column), value, dt750_355.F55_VarDimVal58Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal58(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal58Column), dt750_355.F55_VarDimVal58Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod59() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod59Column), dt750_355.F55_VarDimCod59Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod59Column), value, dt750_355.F55_VarDimCod59Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal59() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal59Column), dt750_355.F55_VarDimVal59Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal59Column), value, dt750_355.F55_VarDimVal59Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal59(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal59Column), dt750_355.F55_VarDimVal59Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod60() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod60Column), dt750_355.F55_VarDimCod60Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod60Column), value, dt750_355.F55_VarDimCod60Column.ColumnName)
            End Set
        End Property


        Public Property F55_VarDimVal60() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal60Column), dt750_355.F55_VarDimVal60Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal60Column), value, dt750_355.F55_VarDimVal60Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal60(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal60Column), dt750_355.F55_VarDimVal60Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod61() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod61Column), dt750_355.F55_VarDimCod61Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod61Column), value, dt750_355.F55_VarDimCod61Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal61() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal61Column), dt750_355.F55_VarDimVal61Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal61Column), value, dt750_355.F55_VarDimVal61Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal61(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal61Column), dt750_355.F55_VarDimVal61Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod62() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod62Column), dt750_355.F55_VarDimCod62Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod62Column), value, dt750_355.F55_VarDimCod62Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal62() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal62Column), dt750_355.F55_VarDimVal62Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal62Column), value, dt750_355.F55_VarDimVal62Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal62(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal62Column), dt750_355.F55_VarDimVal62Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod63() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod63Column), dt750_355.F55_VarDimCod63Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod63Column), value, dt750_355.F55_VarDimCod63Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal63() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal63Column), dt750_355.F55_VarDimVal63Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal63Column), value, dt750_355.F55_VarDimVal63Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal63(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal63Column), dt750_355.F55_VarDimVal63Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod64() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod64Column), dt750_355.F55_VarDimCod64Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod64Column), value, dt750_355.F55_VarDimCod64Column.ColumnName)
            End Set
        End Property


        Public Property F55_VarDimVal64() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal64Column), dt750_355.F55_VarDimVal64Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal64Column), value, dt750_355.F55_VarDimVal64Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal64(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal64Column), dt750_355.F55_VarDimVal64Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Numbering jumps from 64 to 67 here. There are no accessors for 65 or 66 in this row
        ''' class.
        ''' </summary>
        Public Property F55_VarDimCod67() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod67Column), dt750_355.F55_VarDimCod67Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod67Column), value, dt750_355.F55_VarDimCod67Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal67() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal67Column), dt750_355.F55_VarDimVal67Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal67Column), value, dt750_355.F55_VarDimVal67Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal67(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal67Column), dt750_355.F55_VarDimVal67Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Numbering jumps from 67 to 70. There are no accessors for 68 or 69.
        ''' </summary>
        Public Property F55_VarDimCod70() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod70Column), dt750_355.F55_VarDimCod70Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod70Column), value, dt750_355.F55_VarDimCod70Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal70() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal70Column), dt750_355.F55_VarDimVal70Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal70Column), value, dt750_355.F55_VarDimVal70Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal70(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal70Column), dt750_355.F55_VarDimVal70Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod71() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod71Column), dt750_355.F55_VarDimCod71Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod71Column), value, dt750_355.F55_VarDimCod71Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal71() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal71Column), dt750_355.F55_VarDimVal71Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal71Column), value, dt750_355.F55_VarDimVal71Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal71(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal71Column), dt750_355.F55_VarDimVal71Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Numbering jumps from 71 to 75. There are no accessors for 72 to 74.
        ''' </summary>
        Public Property F55_VarDimCod75() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod75Column), dt750_355.F55_VarDimCod75Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod75Column), value, dt750_355.F55_VarDimCod75Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal75() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal75Column), dt750_355.F55_VarDimVal75Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal75Column), value, dt750_355.F55_VarDimVal75Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal75(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal75Column), dt750_355.F55_VarDimVal75Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod76() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod76Column), dt750_355.F55_VarDimCod76Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod76Column), value, dt750_355.F55_VarDimCod76Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal76() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal76Column), dt750_355.F55_VarDimVal76Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal76Column), value, dt750_355.F55_VarDimVal76Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal76(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal76Column), dt750_355.F55_VarDimVal76Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod77() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod77Column), dt750_355.F55_VarDimCod77Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod77Column), value, dt750_355.F55_VarDimCod77Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal77() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal77Column), dt750_355.F55_VarDimVal77Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal77Column), value, dt750_355.F55_VarDimVal77Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal77(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal77Column), dt750_355.F55_VarDimVal77Column.ColumnName, bolNegative)
            End Get
        End Property


    End Class

End Class
