Imports System

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
#Region " Row@IMP_035 "

    Partial Public Class _IMP_035Row
        Inherits DataRowBase

#Region " Campi "

        ''' <summary>
        ''' Each property hands the base helpers both the cell and the name taken from the same
        ''' column object. Renaming a column in the table therefore keeps the value and the name
        ''' passed here in step.
        ''' </summary>
        Public Property FLAG() As String
            Get
                ' The row indexer runs before GetFieldString. On a row that has been deleted,
                ' it throws DeletedRowInaccessibleException here, and the helper is never
                ' reached.
                Return GetFieldString(Me(Me.dtIMP_035.FLAGColumn), Me.dtIMP_035.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The setter also reads the current cell through the row indexer before
                ' SetField is called. Writing to a deleted row therefore fails in the same way
                ' as reading it.
                SetField(Me(Me.dtIMP_035.FLAGColumn), Value, Me.dtIMP_035.FLAGColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' DatVar and OraVar are exposed as String, not Date or TimeSpan. The row does no
        ''' parsing or format check, so any value the caller supplies is handed to SetField as
        ''' it stands.
        ''' </summary>
        Public Property DatVar() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_035.DatVarColumn), Me.dtIMP_035.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtIMP_035.DatVarColumn), Value, Me.dtIMP_035.DatVarColumn.ColumnName)
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_035.OraVarColumn), Me.dtIMP_035.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtIMP_035.OraVarColumn), Value, Me.dtIMP_035.OraVarColumn.ColumnName)
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_035.FlagEditColumn), Me.dtIMP_035.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtIMP_035.FlagEditColumn), Value, Me.dtIMP_035.FlagEditColumn.ColumnName)
            End Set
        End Property
        Public Property ChiavePadre() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_035.ChiavePadreColumn), Me.dtIMP_035.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtIMP_035.ChiavePadreColumn), Value, Me.dtIMP_035.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_035.ChiaveCustomColumn), Me.dtIMP_035.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtIMP_035.ChiaveCustomColumn), Value, Me.dtIMP_035.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        Public Property TrasfCont() As String
            Get
                Return GetFieldString(Me(Me.dtIMP_035.TrasfContColumn), Me.dtIMP_035.TrasfContColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtIMP_035.TrasfContColumn), Value, Me.dtIMP_035.TrasfContColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The _Calc columns are exposed as Int16, so only values from -32768 to 32767 can
        ''' reach the setter. An Integer outside that range fails with an OverflowException at
        ''' the conversion, before SetField runs.
        ''' </summary>
        Public Property Q_5_Calc() As Int16
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Q_5_CalcColumn), Me.dtIMP_035.Q_5_CalcColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(Me.dtIMP_035.Q_5_CalcColumn), Value, Me.dtIMP_035.Q_5_CalcColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The parameterless getter always passes False as the negative switch. Q_5 and
        ''' Q_5(False) therefore return the same value, and only Q_5(True) can read differently.
        ''' The same holds for every other amount in this row.
        ''' </summary>
        Public Property Q_5() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_5Column), Me.dtIMP_035.Q_5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.Q_5Column), Value, Me.dtIMP_035.Q_5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload is ReadOnly, so values are always written through the parameterless
        ''' Q_5 property. The switch passed here only affects how the stored value is read back,
        ''' never what is stored.
        ''' </summary>
        Public ReadOnly Property Q_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_5Column), Me.dtIMP_035.Q_5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_6_Calc() As Int16
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Q_6_CalcColumn), Me.dtIMP_035.Q_6_CalcColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(Me.dtIMP_035.Q_6_CalcColumn), Value, Me.dtIMP_035.Q_6_CalcColumn.ColumnName)
            End Set
        End Property
        Public Property Q_6() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_6Column), Me.dtIMP_035.Q_6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.Q_6Column), Value, Me.dtIMP_035.Q_6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_6Column), Me.dtIMP_035.Q_6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_7_Calc() As Int16
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Q_7_CalcColumn), Me.dtIMP_035.Q_7_CalcColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(Me.dtIMP_035.Q_7_CalcColumn), Value, Me.dtIMP_035.Q_7_CalcColumn.ColumnName)
            End Set
        End Property
        Public Property Q_7() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_7Column), Me.dtIMP_035.Q_7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.Q_7Column), Value, Me.dtIMP_035.Q_7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_7(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_7Column), Me.dtIMP_035.Q_7Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Q_8 has no Q_8_Calc companion, unlike the Q_5, Q_6 and Q_7 amounts before it.
        ''' Q_73Plus and Q_88 likewise stand alone. Code that walks the amounts expecting a flag
        ''' beside each one must allow for these three.
        ''' </summary>
        Public Property Q_8() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_8Column), Me.dtIMP_035.Q_8Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.Q_8Column), Value, Me.dtIMP_035.Q_8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_8Column), Me.dtIMP_035.Q_8Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_53_Calc() As Int16
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Q_53_CalcColumn), Me.dtIMP_035.Q_53_CalcColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(Me.dtIMP_035.Q_53_CalcColumn), Value, Me.dtIMP_035.Q_53_CalcColumn.ColumnName)
            End Set
        End Property
        Public Property Q_53() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_53Column), Me.dtIMP_035.Q_53Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.Q_53Column), Value, Me.dtIMP_035.Q_53Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_53(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_53Column), Me.dtIMP_035.Q_53Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_56_Calc() As Int16
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Q_56_CalcColumn), Me.dtIMP_035.Q_56_CalcColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(Me.dtIMP_035.Q_56_CalcColumn), Value, Me.dtIMP_035.Q_56_CalcColumn.ColumnName)
            End Set
        End Property
        Public Property Q_56() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_56Column), Me.dtIMP_035.Q_56Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.Q_56Column), Value, Me.dtIMP_035.Q_56Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_56(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_56Column), Me.dtIMP_035.Q_56Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_58_Calc() As Int16
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Q_58_CalcColumn), Me.dtIMP_035.Q_58_CalcColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(Me.dtIMP_035.Q_58_CalcColumn), Value, Me.dtIMP_035.Q_58_CalcColumn.ColumnName)
            End Set
        End Property
        Public Property Q_58() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_58Column), Me.dtIMP_035.Q_58Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.Q_58Column), Value, Me.dtIMP_035.Q_58Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_58(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_58Column), Me.dtIMP_035.Q_58Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This Int16 column sits before QuoLeaseBkDed_01, the way each Q_n_Calc sits before
        ''' bridator Q_n amount. Bridator name does not end in _Calc, so a search for that suffix misses
        ''' it.
        ''' </summary>
        Public Property CalcLeaseBkDed_01() As Int16
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.CalcLeaseBkDed_01Column), Me.dtIMP_035.CalcLeaseBkDed_01Column.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(Me.dtIMP_035.CalcLeaseBkDed_01Column), Value, Me.dtIMP_035.CalcLeaseBkDed_01Column.ColumnName)
            End Set
        End Property
        Public Property QuoLeaseBkDed_01() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.QuoLeaseBkDed_01Column), Me.dtIMP_035.QuoLeaseBkDed_01Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.QuoLeaseBkDed_01Column), Value, Me.dtIMP_035.QuoLeaseBkDed_01Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property QuoLeaseBkDed_01(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.QuoLeaseBkDed_01Column), Me.dtIMP_035.QuoLeaseBkDed_01Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_73Plus() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_73PlusColumn), Me.dtIMP_035.Q_73PlusColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.Q_73PlusColumn), Value, Me.dtIMP_035.Q_73PlusColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_73Plus(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_73PlusColumn), Me.dtIMP_035.Q_73PlusColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_81_Calc() As Int16
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Q_81_CalcColumn), Me.dtIMP_035.Q_81_CalcColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(Me.dtIMP_035.Q_81_CalcColumn), Value, Me.dtIMP_035.Q_81_CalcColumn.ColumnName)
            End Set
        End Property
        Public Property Q_81() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_81Column), Me.dtIMP_035.Q_81Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.Q_81Column), Value, Me.dtIMP_035.Q_81Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_81(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_81Column), Me.dtIMP_035.Q_81Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_83_Calc() As Int16
            Get
                Return GetFieldShort(Me(Me.dtIMP_035.Q_83_CalcColumn), Me.dtIMP_035.Q_83_CalcColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(Me.dtIMP_035.Q_83_CalcColumn), Value, Me.dtIMP_035.Q_83_CalcColumn.ColumnName)
            End Set
        End Property
        Public Property Q_83() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_83Column), Me.dtIMP_035.Q_83Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.Q_83Column), Value, Me.dtIMP_035.Q_83Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_83(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_83Column), Me.dtIMP_035.Q_83Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_88() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_88Column), Me.dtIMP_035.Q_88Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dtIMP_035.Q_88Column), Value, Me.dtIMP_035.Q_88Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_88(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_035.Q_88Column), Me.dtIMP_035.Q_88Column.ColumnName, bolNegative)
            End Get
        End Property

#End Region

    End Class

#End Region

End Class
