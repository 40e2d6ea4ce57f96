Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_027Row
        Inherits DataRowBase
        
        Public Property N21_Ires() As Long
            Get
                ' Passing False here makes the plain read equal to N21_Ires(False). Keep the two
                ' overloads on the same column and the same flag position, or plain and signed
                ' reads of one field will disagree.
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N21_IresColumn), Me.dt750_027.N21_IresColumn.ColumnName, False)
            End Get
            Set
                ' SetField gets the column's current value, the new value and the column name, so
                ' it sees the old and new values together. The setter has no sign flag, so amounts
                ' are stored exactly as the caller passes them.
                Me.SetField(Me.Item(Me.dt750_027.N21_IresColumn), Value, Me.dt750_027.N21_IresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This overload reads the same column as N21_Ires() but passes the caller's flag to
        ''' GetFieldlong in place of the fixed False. It is read-only, so writes always go through
        ''' the parameterless property.
        ''' </summary>
        Public ReadOnly Property N21_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N21_IresColumn), Me.dt750_027.N21_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This follows the same pattern as N21_Ires. The plain getter fixes the flag to False, the
        ''' setter writes through SetField, and the overload below passes the caller's flag.
        ''' </summary>
        Public Property RF_Z_Ires() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RF_Z_IresColumn), Me.dt750_027.RF_Z_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.RF_Z_IresColumn), Value, Me.dt750_027.RF_Z_IresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The signed read uses the same RF_Z_Ires column as the property above it. Only the flag
        ''' passed to GetFieldlong differs.
        ''' </summary>
        Public ReadOnly Property RF_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RF_Z_IresColumn), Me.dt750_027.RF_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RG_Z_Ires() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RG_Z_IresColumn), Me.dt750_027.RG_Z_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.RG_Z_IresColumn), Value, Me.dt750_027.RG_Z_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RG_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RG_Z_IresColumn), Me.dt750_027.RG_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RH11_Z_Ires() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RH11_Z_IresColumn), Me.dt750_027.RH11_Z_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.RH11_Z_IresColumn), Value, Me.dt750_027.RH11_Z_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RH11_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RH11_Z_IresColumn), Me.dt750_027.RH11_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8DaRH_Ires() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N8DaRH_IresColumn), Me.dt750_027.N8DaRH_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N8DaRH_IresColumn), Value, Me.dt750_027.N8DaRH_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8DaRH_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N8DaRH_IresColumn), Me.dt750_027.N8DaRH_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The Calc counters are Short, so they hold only -32768 to 32767. They are read through
        ''' GetFieldShort, which takes no sign flag, so these fields have no signed overload.
        ''' </summary>
        Public Property CalcN13() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.CalcN13Column), Me.dt750_027.CalcN13Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.CalcN13Column), Value, Me.dt750_027.CalcN13Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is a Short counter like CalcN13, read with GetFieldShort and without a sign flag.
        ''' </summary>
        Public Property CalcN14DiPeriodo() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.CalcN14DiPeriodoColumn), Me.dt750_027.CalcN14DiPeriodoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.CalcN14DiPeriodoColumn), Value, Me.dt750_027.CalcN14DiPeriodoColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcN14Piena() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.CalcN14PienaColumn), Me.dt750_027.CalcN14PienaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.CalcN14PienaColumn), Value, Me.dt750_027.CalcN14PienaColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcN14LavAut() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.CalcN14LavAutColumn), Me.dt750_027.CalcN14LavAutColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.CalcN14LavAutColumn), Value, Me.dt750_027.CalcN14LavAutColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The N19 and N20 fields come in pairs. Columns c1, c3 and c5 are String codes with no
        ''' sign flag. Columns c2, c4 and c6 are Long amounts with a signed overload. Each code sits
        ''' directly before bridator amount, so c1 goes with c2, c3 with c4, and c5 with c6.
        ''' </summary>
        Public Property N19c1_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N19c1_2Column), Me.dt750_027.N19c1_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c1_2Column), Value, Me.dt750_027.N19c1_2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is the amount that pairs with the code in N19c1_2. Bridator plain read passes False, and
        ''' the overload below lets the caller choose the flag.
        ''' </summary>
        Public Property N19c2_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c2_2Column), Me.dt750_027.N19c2_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c2_2Column), Value, Me.dt750_027.N19c2_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c2_2Column), Me.dt750_027.N19c2_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c3_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N19c3_2Column), Me.dt750_027.N19c3_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c3_2Column), Value, Me.dt750_027.N19c3_2Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c4_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c4_2Column), Me.dt750_027.N19c4_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c4_2Column), Value, Me.dt750_027.N19c4_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c4_2Column), Me.dt750_027.N19c4_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c5_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N19c5_2Column), Me.dt750_027.N19c5_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c5_2Column), Value, Me.dt750_027.N19c5_2Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c6_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c6_2Column), Me.dt750_027.N19c6_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c6_2Column), Value, Me.dt750_027.N19c6_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c6_2Column), Me.dt750_027.N19c6_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The N20 group repeats the N19 layout column for column. A change to one group's code and
        ''' amount pairing must be made in the other group too.
        ''' </summary>
        Public Property N20c1_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N20c1_2Column), Me.dt750_027.N20c1_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c1_2Column), Value, Me.dt750_027.N20c1_2Column.ColumnName)
            End Set
        End Property
        
        Public Property N20c2_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c2_2Column), Me.dt750_027.N20c2_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c2_2Column), Value, Me.dt750_027.N20c2_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N20c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c2_2Column), Me.dt750_027.N20c2_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N20c3_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N20c3_2Column), Me.dt750_027.N20c3_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c3_2Column), Value, Me.dt750_027.N20c3_2Column.ColumnName)
            End Set
        End Property
        
        Public Property N20c4_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c4_2Column), Me.dt750_027.N20c4_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c4_2Column), Value, Me.dt750_027.N20c4_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N20c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c4_2Column), Me.dt750_027.N20c4_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N20c5_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N20c5_2Column), Me.dt750_027.N20c5_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c5_2Column), Value, Me.dt750_027.N20c5_2Column.ColumnName)
            End Set
        End Property
        
        Public Property N20c6_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c6_2Column), Me.dt750_027.N20c6_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c6_2Column), Value, Me.dt750_027.N20c6_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N20c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c6_2Column), Me.dt750_027.N20c6_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The N16 amounts all share the same plain and signed read pattern. Each overload must
        ''' name the same column as bridator plain property, because a mismatch reads a different field
        ''' with no error.
        ''' </summary>
        Public Property N16SommeTra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16SommeTraColumn), Me.dt750_027.N16SommeTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N16SommeTraColumn), Value, Me.dt750_027.N16SommeTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16SommeTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16SommeTraColumn), Me.dt750_027.N16SommeTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16ContrTra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16ContrTraColumn), Me.dt750_027.N16ContrTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N16ContrTraColumn), Value, Me.dt750_027.N16ContrTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16ContrTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16ContrTraColumn), Me.dt750_027.N16ContrTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16IndenTra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16IndenTraColumn), Me.dt750_027.N16IndenTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N16IndenTraColumn), Value, Me.dt750_027.N16IndenTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16IndenTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16IndenTraColumn), Me.dt750_027.N16IndenTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16EnasarcoTra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16EnasarcoTraColumn), Me.dt750_027.N16EnasarcoTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N16EnasarcoTraColumn), Value, Me.dt750_027.N16EnasarcoTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16EnasarcoTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16EnasarcoTraColumn), Me.dt750_027.N16EnasarcoTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16c1Tra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16c1TraColumn), Me.dt750_027.N16c1TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N16c1TraColumn), Value, Me.dt750_027.N16c1TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16c1Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16c1TraColumn), Me.dt750_027.N16c1TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This amount has only the plain property, so every read of it passes False and there is
        ''' no overload that takes the flag.
        ''' </summary>
        Public Property N17MutuiAgrTra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N17MutuiAgrTraColumn), Me.dt750_027.N17MutuiAgrTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N17MutuiAgrTraColumn), Value, Me.dt750_027.N17MutuiAgrTraColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
