Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This read-only accessor passes the caller's sign flag unchanged to GetFieldlong. It has
        ''' no setter, so it gives no way to write this column.
        ''' </summary>
        Public ReadOnly Property VarDimVal52(ByVal bolNegative As Boolean) As Long
            Get
                ' Indexing the row with a DataColumn reads the current version of the value. On a
                ' deleted row, ADO.NET throws instead of returning a value.
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal52Column), Me.dtIMP_072.VarDimVal52Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From 53 onwards, each field in this group follows the same shape: a String code, a Long
        ''' value, and a read-only Long overload that takes the sign flag.
        ''' </summary>
        Public Property VarDimCod53() As String
            Set(ByVal Value As String)
                ' The row value and the column name passed here must come from the same column. A
                ' copied line that mixes two columns would write one field under another field's
                ' name.
                Me.SetField(Me(Me.dtIMP_072.VarDimCod53Column), Value, Me.dtIMP_072.VarDimCod53Column.ColumnName)
            End Set
            Get
                ' Conversion from the stored object is left to the base class, and no cast is done
                ' here. Keep the column and the name in step with the setter above.
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod53Column), Me.dtIMP_072.VarDimCod53Column.ColumnName)
            End Get
        End Property

        ''' <summary>
        ''' This Long property and the Boolean-indexed one below are overloads of the same name.
        ''' Callers that pass no argument get read and write access, and callers that pass the flag
        ''' get read-only access.
        ''' </summary>
        Public Property VarDimVal53() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal53Column), Value, Me.dtIMP_072.VarDimVal53Column.ColumnName)
            End Set
            Get
                ' This getter always passes False, so it returns the same value as
                ' VarDimVal53(False). Code that needs the other reading must use the overload
                ' below.
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal53Column), Me.dtIMP_072.VarDimVal53Column.ColumnName, False)
            End Get
        End Property

        ''' <summary>
        ''' This overload reads the same column as the property above. The flag goes to GetFieldlong
        ''' as given, and that call decides how the sign is applied.
        ''' </summary>
        Public ReadOnly Property VarDimVal53(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal53Column), Me.dtIMP_072.VarDimVal53Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod55() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod55Column), Value, Me.dtIMP_072.VarDimCod55Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod55Column), Me.dtIMP_072.VarDimCod55Column.ColumnName)
            End Get
        End Property

        Public Property VarDimVal55() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal55Column), Value, Me.dtIMP_072.VarDimVal55Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal55Column), Me.dtIMP_072.VarDimVal55Column.ColumnName, False)
            End Get
        End Property

        Public ReadOnly Property VarDimVal55(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal55Column), Me.dtIMP_072.VarDimVal55Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod56() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod56Column), Value, Me.dtIMP_072.VarDimCod56Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod56Column), Me.dtIMP_072.VarDimCod56Column.ColumnName)
            End Get
        End Property

        Public Property VarDimVal56() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal56Column), Value, Me.dtIMP_072.VarDimVal56Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal56Column), Me.dtIMP_072.VarDimVal56Column.ColumnName, False)
            End Get
        End Property

        Public ReadOnly Property VarDimVal56(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal56Column), Me.dtIMP_072.VarDimVal56Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod57() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod57Column), Value, Me.dtIMP_072.VarDimCod57Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod57Column), Me.dtIMP_072.VarDimCod57Column.ColumnName)
            End Get
        End Property

        Public Property VarDimVal57() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal57Column), Value, Me.dtIMP_072.VarDimVal57Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal57Column), Me.dtIMP_072.VarDimVal57Column.ColumnName, False)
            End Get
        End Property

        Public ReadOnly Property VarDimVal57(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal57Column), Me.dtIMP_072.VarDimVal57Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod58() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod58Column), Value, Me.dtIMP_072.VarDimCod58Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod58Column), Me.dtIMP_072.VarDimCod58Column.ColumnName)
            End Get
        End Property

        Public Property VarDimVal58() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal58Column), Value, Me.dtIMP_072.VarDimVal58Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal58Column), Me.dtIMP_072.VarDimVal58Column.ColumnName, False)
            End Get
        End Property

        Public ReadOnly Property VarDimVal58(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal58Column), Me.dtIMP_072.VarDimVal58Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod59() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod59Column), Value, Me.dtIMP_072.VarDimCod59Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod59Column), Me.dtIMP_072.VarDimCod59Column.ColumnName)
            End Get
        End Property

        Public Property VarDimVal59() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal59Column), Value, Me.dtIMP_072.VarDimVal59Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal59Column), Me.dtIMP_072.VarDimVal59Column.ColumnName, False)
            End Get
        End Property

        Public ReadOnly Property VarDimVal59(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal59Column), Me.dtIMP_072.VarDimVal59Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod60() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod60Column), Value, Me.dtIMP_072.VarDimCod60Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod60Column), Me.dtIMP_072.VarDimCod60Column.ColumnName)
            End Get
        End Property

        Public Property VarDimVal60() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal60Column), Value, Me.dtIMP_072.VarDimVal60Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal60Column), Me.dtIMP_072.VarDimVal60Column.ColumnName, False)
            End Get
        End Property

        Public ReadOnly Property VarDimVal60(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal60Column), Me.dtIMP_072.VarDimVal60Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod61() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod61Column), Value, Me.dtIMP_072.VarDimCod61Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod61Column), Me.dtIMP_072.VarDimCod61Column.ColumnName)
            End Get
        End Property

        Public Property VarDimVal61() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal61Column), Value, Me.dtIMP_072.VarDimVal61Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal61Column), Me.dtIMP_072.VarDimVal61Column.ColumnName, False)
            End Get
        End Property

        Public ReadOnly Property VarDimVal61(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal61Column), Me.dtIMP_072.VarDimVal61Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod62() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod62Column), Value, Me.dtIMP_072.VarDimCod62Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod62Column), Me.dtIMP_072.VarDimCod62Column.ColumnName)
            End Get
        End Property

        Public Property VarDimVal62() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal62Column), Value, Me.dtIMP_072.VarDimVal62Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal62Column), Me.dtIMP_072.VarDimVal62Column.ColumnName, False)
            End Get
        End Property

        Public ReadOnly Property VarDimVal62(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal62Column), Me.dtIMP_072.VarDimVal62Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod63() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod63Column), Value, Me.dtIMP_072.VarDimCod63Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod63Column), Me.dtIMP_072.VarDimCod63Column.ColumnName)
            End Get
        End Property

        Public Property VarDimVal63() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal63Column), Value, Me.dtIMP_072.VarDimVal63Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal63Column), Me.dtIMP_072.VarDimVal63Column.ColumnName, False)
            End Get
        End Property

        Public ReadOnly Property VarDimVal63(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal63Column), Me.dtIMP_072.VarDimVal63Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod64() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod64Column), Value, Me.dtIMP_072.VarDimCod64Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod64Column), Me.dtIMP_072.VarDimCod64Column.ColumnName)
            End Get
        End Property

        Public Property VarDimVal64() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal64Column), Value, Me.dtIMP_072.VarDimVal64Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal64Column), Me.dtIMP_072.VarDimVal64Column.ColumnName, False)
            End Get
        End Property

        Public ReadOnly Property VarDimVal64(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal64Column), Me.dtIMP_072.VarDimVal64Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDimCod65() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod65Column), Value, Me.dtIMP_072.VarDimCod65Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod65Column), Me.dtIMP_072.VarDimCod65Column.ColumnName)
            End Get
        End Property

        Public Property VarDimVal65() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal65Column), Value, Me.dtIMP_072.VarDimVal65Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal65Column), Me.dtIMP_072.VarDimVal65Column.ColumnName, False)
            End Get
        End Property

        Public ReadOnly Property VarDimVal65(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal65Column), Me.dtIMP_072.VarDimVal65Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Filler01 is a String, while Filler02 is a Long with the sign overload. Callers bind to
        ''' these types, so any change to the record layout has to keep them or update every caller.
        ''' </summary>
        Public Property Filler01() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.Filler01Column), Value, Me.dtIMP_072.Filler01Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.Filler01Column), Me.dtIMP_072.Filler01Column.ColumnName)
            End Get
        End Property

        ''' <summary>
        ''' This property uses Filler02Column for both set and get, with the same overload pair as
        ''' the VarDimVal fields.
        ''' </summary>
        Public Property Filler02() As Long
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.Filler02Column), Value, Me.dtIMP_072.Filler02Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.Filler02Column), Me.dtIMP_072.Filler02Column.ColumnName, False)
            End Get
        End Property

        ''' <summary>
        ''' Like the other sign-flag overloads, this one has no setter. Writes go through the
        ''' parameterless Filler02.
        ''' </summary>
        Public ReadOnly Property Filler02(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.Filler02Column), Me.dtIMP_072.Filler02Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like the other Cod fields, this one is read and written as text through the same
        ''' base-class calls.
        ''' </summary>
        Public Property VarDimCod70() As String
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod70Column), Value, Me.dtIMP_072.VarDimCod70Column.ColumnName)
            End Set
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod70Column), Me.dtIMP_072.VarDimCod70Column.ColumnName)
            End Get
        End Property

    End Class

End Class
