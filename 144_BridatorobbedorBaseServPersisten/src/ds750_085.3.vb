Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data
Imports System.Data.SqlTypes
Partial Public Class ds750_085
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_085Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


#Region "properties"
        ''' <summary>
        ''' The read passes the current cell value and the column name to GetFieldlong with
        ''' bolNegative always False. Callers that need the other behaviour must use V44(True).
        ''' </summary>
        Public _
         Property V44() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V44Column), Me.dt750_085.V44Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The setter reads Me.Item first and then hands SetField the current cell value,
                ' the new value and the column name. It does not assign Me.Item directly, so every
                ' write goes through the base helper. Because of that first read, setting a value
                ' on a deleted row throws DeletedRowInaccessibleException before SetField runs.
                Me.SetField(Me.Item(Me.dt750_085.V44Column), Value, Me.dt750_085.V44Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload lets the caller choose the bolNegative flag passed to GetFieldlong. The
        ''' parameterless V44 getter is the same read with the flag fixed at False. It is ReadOnly,
        ''' so writes still go through the parameterless V44. Both share the name because VB
        ''' resolves overloaded properties by parameter list.
        ''' </summary>
        Public ReadOnly Property V44(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V44Column), Me.dt750_085.V44Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V45() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V45Column), Me.dt750_085.V45Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V45Column), Value, Me.dt750_085.V45Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V45(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V45Column), Me.dt750_085.V45Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' V46c1 and V47c1 are the only Decimal columns here and are read with GetFieldDec. All
        ''' other numeric columns go through GetFieldlong, so if a column's property type changes,
        ''' bridator Get helper must change with it.
        ''' </summary>
        Public Property V46c1() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_085.V46c1Column), Me.dt750_085.V46c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dt750_085.V46c1Column), Value, Me.dt750_085.V46c1Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' This is the Decimal version of the bolNegative overload. The default V46c1 getter is
        ''' this read with False.
        ''' </summary>
        Public ReadOnly Property V46c1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_085.V46c1Column), Me.dt750_085.V46c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V46c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V46c2Column), Me.dt750_085.V46c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V46c2Column), Value, Me.dt750_085.V46c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V46c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V46c2Column), Me.dt750_085.V46c2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' V47c1 is Decimal while bridator pair V47c2 is Long. Copying accessors between the c1 and c2
        ''' columns would change the type read back.
        ''' </summary>
        Public Property V47c1() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_085.V47c1Column), Me.dt750_085.V47c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dt750_085.V47c1Column), Value, Me.dt750_085.V47c1Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V47c1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_085.V47c1Column), Me.dt750_085.V47c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V47c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V47c2Column), Me.dt750_085.V47c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V47c2Column), Value, Me.dt750_085.V47c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V47c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V47c2Column), Me.dt750_085.V47c2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V48c1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V48c1Column), Me.dt750_085.V48c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V48c1Column), Value, Me.dt750_085.V48c1Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V48c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V48c1Column), Me.dt750_085.V48c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V48c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V48c2Column), Me.dt750_085.V48c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V48c2Column), Value, Me.dt750_085.V48c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V48c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V48c2Column), Me.dt750_085.V48c2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V49c1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V49c1Column), Me.dt750_085.V49c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V49c1Column), Value, Me.dt750_085.V49c1Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V49c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V49c1Column), Me.dt750_085.V49c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V49c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V49c2Column), Me.dt750_085.V49c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V49c2Column), Value, Me.dt750_085.V49c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V49c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V49c2Column), Me.dt750_085.V49c2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V50c1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V50c1Column), Me.dt750_085.V50c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V50c1Column), Value, Me.dt750_085.V50c1Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V50c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V50c1Column), Me.dt750_085.V50c1Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V50c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V50c2Column), Me.dt750_085.V50c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V50c2Column), Value, Me.dt750_085.V50c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V50c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V50c2Column), Me.dt750_085.V50c2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Text columns are read with GetFieldString, which takes no bolNegative flag, so they have
        ''' no parameterised read overload. Only the Long and Decimal columns have one.
        ''' </summary>
        Public Property V51c1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c1Column), Me.dt750_085.V51c1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c1Column), Value, Me.dt750_085.V51c1Column.ColumnName)
            End Set
        End Property


        Public Property V51c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c2Column), Me.dt750_085.V51c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c2Column), Value, Me.dt750_085.V51c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c2Column), Me.dt750_085.V51c2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V51c3() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c3Column), Me.dt750_085.V51c3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c3Column), Value, Me.dt750_085.V51c3Column.ColumnName)
            End Set
        End Property


        Public Property V51c4() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c4Column), Me.dt750_085.V51c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c4Column), Value, Me.dt750_085.V51c4Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c4Column), Me.dt750_085.V51c4Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V51c5() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c5Column), Me.dt750_085.V51c5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c5Column), Value, Me.dt750_085.V51c5Column.ColumnName)
            End Set
        End Property


        Public Property V51c6() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c6Column), Me.dt750_085.V51c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c6Column), Value, Me.dt750_085.V51c6Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c6Column), Me.dt750_085.V51c6Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' The _2 columns repeat the V51c1..V51c6 layout. Odd suffixes are text, even suffixes are
        ''' Long, and each Long also has a bolNegative overload. Keep both groups in step when
        ''' adding or retyping a column.
        ''' </summary>
        Public Property V51c1_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c1_2Column), Me.dt750_085.V51c1_2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c1_2Column), Value, Me.dt750_085.V51c1_2Column.ColumnName)
            End Set
        End Property


        Public Property V51c2_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c2_2Column), Me.dt750_085.V51c2_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c2_2Column), Value, Me.dt750_085.V51c2_2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c2_2Column), Me.dt750_085.V51c2_2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V51c3_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c3_2Column), Me.dt750_085.V51c3_2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c3_2Column), Value, Me.dt750_085.V51c3_2Column.ColumnName)
            End Set
        End Property


        Public Property V51c4_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c4_2Column), Me.dt750_085.V51c4_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c4_2Column), Value, Me.dt750_085.V51c4_2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c4_2Column), Me.dt750_085.V51c4_2Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property V51c5_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V51c5_2Column), Me.dt750_085.V51c5_2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V51c5_2Column), Value, Me.dt750_085.V51c5_2Column.ColumnName)
            End Set
        End Property


        Public Property V51c6_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c6_2Column), Me.dt750_085.V51c6_2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V51c6_2Column), Value, Me.dt750_085.V51c6_2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V51c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V51c6_2Column), Me.dt750_085.V51c6_2Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' V52c1 is text like the V51 odd columns and has no flag overload. V52c2, which follows
        ''' it, is Long and has one.
        ''' </summary>
        Public Property V52c1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_085.V52c1Column), Me.dt750_085.V52c1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me.Item(Me.dt750_085.V52c1Column), Value, Me.dt750_085.V52c1Column.ColumnName)
            End Set
        End Property


        Public Property V52c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V52c2Column), Me.dt750_085.V52c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dt750_085.V52c2Column), Value, Me.dt750_085.V52c2Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property V52c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_085.V52c2Column), Me.dt750_085.V52c2Column.ColumnName, bolNegative)
            End Get
        End Property

#End Region

    End Class

End Class
