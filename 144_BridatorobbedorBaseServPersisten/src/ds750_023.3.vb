Option Strict Off
Option Explicit On

Imports System
Imports System.Runtime.CompilerServices
Imports System.Xml.Serialization
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_023
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_023Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' This read-only form takes a flag that is passed straight to the base reader. Since it is
        ''' ReadOnly, this member cannot change Q13c2.
        ''' </summary>
        Public ReadOnly Property Q13c2(bolNegative as Boolean) As Long
            Get
                ' The column object picks the cell and the column name is passed on separately. If
                ' either one is edited, both must still point to the same column.
                Return GetFieldlong(Me(dt750_023.Q13c2Column),dt750_023.Q13c2Column.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only Short field here, and bridator reader takes no negative-value flag, so it
        ''' has no flagged overload.
        ''' </summary>
        Public Property Q14NumRate As Short
            Get
                Return GetFieldShort(Me(dt750_023.Q14NumRateColumn),dt750_023.Q14NumRateColumn.ColumnName)
            End Get
            Set
                ' With Option Strict Off, a wider value such as an Integer is narrowed when it is
                ' assigned here. Anything outside -32768 to 32767 throws an OverflowException at
                ' run time.
                SetField(Me(dt750_023.Q14NumRateColumn),  value, dt750_023.Q14NumRateColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless getter always passes False. So Q14 returns the same as Q14(False), and
        ''' callers who need the other treatment must use the flagged overload.
        ''' </summary>
        Public Property Q14 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q14Column),dt750_023.Q14Column.ColumnName,False)
            End Get
            Set
                ' With Option Strict Off, a Decimal assigned to this Long property is rounded to
                ' even before it is stored. For example, 2.5 becomes 2 and 3.5 becomes 4, so
                ' fractional amounts belong in the Decimal fields.
                SetField(Me(dt750_023.Q14Column),  value, dt750_023.Q14Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB lets this parameterised property share the name with the read/write one. Writing
        ''' row.Q14 selects the read/write form, while row.Q14(True) selects this one, which cannot
        ''' be assigned to.
        ''' </summary>
        Public ReadOnly Property Q14(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q14Column),dt750_023.Q14Column.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each instalment (II to V) has three separate Decimal columns: Rata, RataInt and RataTot.
        ''' Nothing in these accessors derives one from the others, so setting Rata or RataInt
        ''' leaves RataTot unchanged.
        ''' </summary>
        Public Property Q14IIRata As Decimal
            Get
                ' Like Q14, the plain getter fixes the flag at False. The overload below is the
                ' only way to read this field with the flag set to True.
                Return GetFieldDec(Me(dt750_023.Q14IIRataColumn),dt750_023.Q14IIRataColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIRataColumn),  value, dt750_023.Q14IIRataColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IIRata(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIRataColumn),dt750_023.Q14IIRataColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14IIRataInt As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIRataIntColumn),dt750_023.Q14IIRataIntColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIRataIntColumn),  value, dt750_023.Q14IIRataIntColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IIRataInt(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIRataIntColumn),dt750_023.Q14IIRataIntColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14IIRataTot As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIRataTotColumn),dt750_023.Q14IIRataTotColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIRataTotColumn),  value, dt750_023.Q14IIRataTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IIRataTot(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIRataTotColumn),dt750_023.Q14IIRataTotColumn.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This block follows the same Rata, RataInt, RataTot pattern as instalment II, with bridator
        ''' own independent columns.
        ''' </summary>
        Public Property Q14IIIRata As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataColumn),dt750_023.Q14IIIRataColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIIRataColumn),  value, dt750_023.Q14IIIRataColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IIIRata(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataColumn),dt750_023.Q14IIIRataColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14IIIRataInt As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataIntColumn),dt750_023.Q14IIIRataIntColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIIRataIntColumn),  value, dt750_023.Q14IIIRataIntColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IIIRataInt(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataIntColumn),dt750_023.Q14IIIRataIntColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14IIIRataTot As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataTotColumn),dt750_023.Q14IIIRataTotColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IIIRataTotColumn),  value, dt750_023.Q14IIIRataTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IIIRataTot(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IIIRataTotColumn),dt750_023.Q14IIIRataTotColumn.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This block follows the same three-column pattern for instalment IV.
        ''' </summary>
        Public Property Q14IVRata As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataColumn),dt750_023.Q14IVRataColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IVRataColumn),  value, dt750_023.Q14IVRataColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IVRata(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataColumn),dt750_023.Q14IVRataColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14IVRataInt As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataIntColumn),dt750_023.Q14IVRataIntColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IVRataIntColumn),  value, dt750_023.Q14IVRataIntColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IVRataInt(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataIntColumn),dt750_023.Q14IVRataIntColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14IVRataTot As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataTotColumn),dt750_023.Q14IVRataTotColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14IVRataTotColumn),  value, dt750_023.Q14IVRataTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14IVRataTot(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14IVRataTotColumn),dt750_023.Q14IVRataTotColumn.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This block follows the same three-column pattern for instalment V.
        ''' </summary>
        Public Property Q14VRata As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataColumn),dt750_023.Q14VRataColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14VRataColumn),  value, dt750_023.Q14VRataColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14VRata(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataColumn),dt750_023.Q14VRataColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14VRataInt As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataIntColumn),dt750_023.Q14VRataIntColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14VRataIntColumn),  value, dt750_023.Q14VRataIntColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14VRataInt(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataIntColumn),dt750_023.Q14VRataIntColumn.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q14VRataTot As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataTotColumn),dt750_023.Q14VRataTotColumn.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q14VRataTotColumn),  value, dt750_023.Q14VRataTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q14VRataTot(bolNegative as Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_023.Q14VRataTotColumn),dt750_023.Q14VRataTotColumn.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q15c1 to Q15c7 are Long fields with the same read/write plus flagged read-only pair.
        ''' Assigning a Decimal to any of them rounds it in the same way as Q14.
        ''' </summary>
        Public Property Q15c1 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c1Column),dt750_023.Q15c1Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c1Column),  value, dt750_023.Q15c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c1(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c1Column),dt750_023.Q15c1Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c2 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c2Column),dt750_023.Q15c2Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c2Column),  value, dt750_023.Q15c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c2(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c2Column),dt750_023.Q15c2Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c3 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c3Column),dt750_023.Q15c3Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c3Column),  value, dt750_023.Q15c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c3(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c3Column),dt750_023.Q15c3Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c4 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c4Column),dt750_023.Q15c4Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c4Column),  value, dt750_023.Q15c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c4(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c4Column),dt750_023.Q15c4Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c5 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c5Column),dt750_023.Q15c5Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c5Column),  value, dt750_023.Q15c5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c5(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c5Column),dt750_023.Q15c5Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c6 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c6Column),dt750_023.Q15c6Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c6Column),  value, dt750_023.Q15c6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c6(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c6Column),dt750_023.Q15c6Column.ColumnName,bolNegative)
            End Get
        End Property

        Public Property Q15c7 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c7Column),dt750_023.Q15c7Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q15c7Column),  value, dt750_023.Q15c7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q15c7(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q15c7Column),dt750_023.Q15c7Column.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Q16 fields keep the Long pattern. Here the plain getter also passes False to the
        ''' base reader.
        ''' </summary>
        Public Property Q16c3 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q16c3Column),dt750_023.Q16c3Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q16c3Column),  value, dt750_023.Q16c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q16c3(bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q16c3Column),dt750_023.Q16c3Column.ColumnName,bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Only the read/write form of Q16c4 is declared, so every read of it uses the flag set to
        ''' False.
        ''' </summary>
        Public Property Q16c4 As Long
            Get
                Return GetFieldlong(Me(dt750_023.Q16c4Column),dt750_023.Q16c4Column.ColumnName,False)
            End Get
            Set
                SetField(Me(dt750_023.Q16c4Column),  value, dt750_023.Q16c4Column.ColumnName)
            End Set
        End Property

    End Class

End Class
