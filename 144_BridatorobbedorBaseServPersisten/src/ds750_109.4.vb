Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_109Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Amounts are held as Int64. The plain getter always passes False as the sign flag. The
        ''' setter stores Value as given and applies no sign handling of bridator own.
        ''' </summary>
        Public Property T24() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24Column), Me.dt750_109.T24Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T24Column), Value, Me.dt750_109.T24Column.ColumnName)
            End Set 
        End Property 

        ''' <summary>
        ''' This read-only overload reads the same column as the parameterless T24, but the caller
        ''' chooses the flag handed to GetFieldlong. Passing False makes the same call as the plain
        ''' getter. There is no matching setter, so writes always go through the parameterless form.
        ''' </summary>
        Public ReadOnly Property T24(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24Column), Me.dt750_109.T24Column.ColumnName, bolNegative)
            End Get
        End Property 

        ''' <summary>
        ''' The remaining Int64 amounts follow the same pattern as T24. Each has a read-write
        ''' property with the flag fixed at False and a read-only overload with the caller's flag,
        ''' both on one column. When a column changes, both forms must be updated together so they
        ''' keep reading the same cell.
        ''' </summary>
        Public Property T24AltroC2() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC2Column), Me.dt750_109.T24AltroC2Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T24AltroC2Column), Value, Me.dt750_109.T24AltroC2Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T24AltroC2(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC2Column), Me.dt750_109.T24AltroC2Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T24AltroC3() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC3Column), Me.dt750_109.T24AltroC3Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T24AltroC3Column), Value, Me.dt750_109.T24AltroC3Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T24AltroC3(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC3Column), Me.dt750_109.T24AltroC3Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T24AltroC4() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC4Column), Me.dt750_109.T24AltroC4Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T24AltroC4Column), Value, Me.dt750_109.T24AltroC4Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T24AltroC4(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T24AltroC4Column), Me.dt750_109.T24AltroC4Column.ColumnName, bolNegative)
            End Get
        End Property 

        ''' <summary>
        ''' T25DiCui and T25 are separate columns, as are T33Minusv and T33, and T35DiCui and T35.
        ''' Setting either member of a pair writes only bridator own cell, so this row keeps no relation
        ''' between them.
        ''' </summary>
        Public Property T25DiCui() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T25DiCuiColumn), Me.dt750_109.T25DiCuiColumn.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T25DiCuiColumn), Value, Me.dt750_109.T25DiCuiColumn.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T25DiCui(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T25DiCuiColumn), Me.dt750_109.T25DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T25() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T25Column), Me.dt750_109.T25Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T25Column), Value, Me.dt750_109.T25Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T25(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T25Column), Me.dt750_109.T25Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T26() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T26Column), Me.dt750_109.T26Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T26Column), Value, Me.dt750_109.T26Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T26(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T26Column), Me.dt750_109.T26Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T27() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T27Column), Me.dt750_109.T27Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T27Column), Value, Me.dt750_109.T27Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T27(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T27Column), Me.dt750_109.T27Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T28() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T28Column), Me.dt750_109.T28Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T28Column), Value, Me.dt750_109.T28Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T28(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T28Column), Me.dt750_109.T28Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T29() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T29Column), Me.dt750_109.T29Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T29Column), Value, Me.dt750_109.T29Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T29(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T29Column), Me.dt750_109.T29Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T30() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T30Column), Me.dt750_109.T30Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T30Column), Value, Me.dt750_109.T30Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T30(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T30Column), Me.dt750_109.T30Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T31() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T31Column), Me.dt750_109.T31Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T31Column), Value, Me.dt750_109.T31Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T31(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T31Column), Me.dt750_109.T31Column.ColumnName, bolNegative)
            End Get
        End Property 

        ''' <summary>
        ''' This text field is read through GetFieldString, which takes no sign flag. That is why it
        ''' has no overloaded form, unlike the numeric amounts around it.
        ''' </summary>
        Public Property T32Bar() As String
            Get 
                Return GetFieldString(Me.Item(Me.dt750_109.T32BarColumn), Me.dt750_109.T32BarColumn.ColumnName)
            End Get
            Set(Value as String ) 
                SetField(Me.Item(Me.dt750_109.T32BarColumn), Value, Me.dt750_109.T32BarColumn.ColumnName)
            End Set 
        End Property 

        ''' <summary>
        ''' T32 is a numeric column distinct from T32Bar. The two are read and written
        ''' independently, and setting one leaves the other unchanged.
        ''' </summary>
        Public Property T32() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T32Column), Me.dt750_109.T32Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T32Column), Value, Me.dt750_109.T32Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T32(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T32Column), Me.dt750_109.T32Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T33Minusv() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T33MinusvColumn), Me.dt750_109.T33MinusvColumn.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T33MinusvColumn), Value, Me.dt750_109.T33MinusvColumn.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T33Minusv(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T33MinusvColumn), Me.dt750_109.T33MinusvColumn.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T33() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T33Column), Me.dt750_109.T33Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T33Column), Value, Me.dt750_109.T33Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T33(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T33Column), Me.dt750_109.T33Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T34() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T34Column), Me.dt750_109.T34Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T34Column), Value, Me.dt750_109.T34Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T34(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T34Column), Me.dt750_109.T34Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T35DiCui() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T35DiCuiColumn), Me.dt750_109.T35DiCuiColumn.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T35DiCuiColumn), Value, Me.dt750_109.T35DiCuiColumn.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T35DiCui(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T35DiCuiColumn), Me.dt750_109.T35DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T35() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T35Column), Me.dt750_109.T35Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T35Column), Value, Me.dt750_109.T35Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T35(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T35Column), Me.dt750_109.T35Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T36() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T36Column), Me.dt750_109.T36Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T36Column), Value, Me.dt750_109.T36Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T36(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T36Column), Me.dt750_109.T36Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T37() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T37Column), Me.dt750_109.T37Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T37Column), Value, Me.dt750_109.T37Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T37(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T37Column), Me.dt750_109.T37Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T38() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T38Column), Me.dt750_109.T38Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T38Column), Value, Me.dt750_109.T38Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T38(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T38Column), Me.dt750_109.T38Column.ColumnName, bolNegative)
            End Get
        End Property 

        Public Property T39() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T39Column), Me.dt750_109.T39Column.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T39Column), Value, Me.dt750_109.T39Column.ColumnName)
            End Set 
        End Property 

        Public ReadOnly Property T39(ByVal bolNegative As Boolean) As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T39Column), Me.dt750_109.T39Column.ColumnName, bolNegative)
            End Get
        End Property 

        ''' <summary>
        ''' This count of modules is typed as Int16, so values above 32,767 cannot be assigned
        ''' through this property. A caller converting from a wider type must stay within that
        ''' range. It is read through GetFieldShort, which takes no sign flag, so there is no
        ''' overloaded form.
        ''' </summary>
        Public Property NumModSezIII() As Int16
            Get 
                Return GetFieldShort(Me.Item(Me.dt750_109.NumModSezIIIColumn), Me.dt750_109.NumModSezIIIColumn.ColumnName)
            End Get
            Set(Value as Int16) 
                SetField(Me.Item(Me.dt750_109.NumModSezIIIColumn), Value, Me.dt750_109.NumModSezIIIColumn.ColumnName)
            End Set 
        End Property 

        ''' <summary>
        ''' Unlike the other amounts, this one has no overload that takes a sign flag. Every read
        ''' through this row passes False, and a caller cannot ask for the negative form here.
        ''' </summary>
        Public Property T63Minusv() As Int64
            Get 
                Return GetFieldlong(Me.Item(Me.dt750_109.T63MinusvColumn), Me.dt750_109.T63MinusvColumn.ColumnName, False)
            End Get
            Set(Value as Int64) 
                SetField(Me.Item(Me.dt750_109.T63MinusvColumn), Value, Me.dt750_109.T63MinusvColumn.ColumnName)
            End Set 
        End Property 


    End Class 


End Class
