Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_016Row
        Inherits DataRowBase
    
        ''' <summary>
        ''' Pattern for every amount: the plain getter always passes False as the negative flag.
        ''' H_1_1 and H_1_1(False) therefore go through the same call and return the same value.
        ''' </summary>
        Public Property H_1_1() As Decimal
            Get
                ' The cell is read with the DataRow indexer, which yields DBNull.Value for a null
                ' cell rather than a Decimal. GetFieldDec gets that raw Object along with the
                ' column name.
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_1_1Column), Me.dtIMP_016.H_1_1Column.ColumnName, False)
            End Get
            Set
                ' SetField receives the current cell value, the new value and the column name, in
                ' that order. Writes to amounts go only through this parameterless setter.
                Me.SetField(Me(Me.dtIMP_016.H_1_1Column), value, Me.dtIMP_016.H_1_1Column.ColumnName)
            End Set
        End Property
    
        ''' <summary>
        ''' This parameterised overload is read-only and forwards the caller's flag unchanged. The
        ''' plain property, bridator setter and this overload must keep using the same column, or a read
        ''' with the flag would return a different field from the one written.
        ''' </summary>
        Public ReadOnly Property H_1_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_1_1Column), Me.dtIMP_016.H_1_1Column.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_1_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_1_2Column), Me.dtIMP_016.H_1_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_1_2Column), value, Me.dtIMP_016.H_1_2Column.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_1_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_1_2Column), Me.dtIMP_016.H_1_2Column.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_1_3() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_1_3Column), Me.dtIMP_016.H_1_3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_1_3Column), value, Me.dtIMP_016.H_1_3Column.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_1_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_1_3Column), Me.dtIMP_016.H_1_3Column.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_1_Res() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_1_ResColumn), Me.dtIMP_016.H_1_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_1_ResColumn), value, Me.dtIMP_016.H_1_ResColumn.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_1_Res(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_1_ResColumn), Me.dtIMP_016.H_1_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_1_Irap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_1_IrapColumn), Me.dtIMP_016.H_1_IrapColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_1_IrapColumn), value, Me.dtIMP_016.H_1_IrapColumn.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_1_Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_1_IrapColumn), Me.dtIMP_016.H_1_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
    
        ''' <summary>
        ''' The H_2 group has an Imp amount that the H_1 group lacks, and no third numbered amount.
        ''' Keep the properties aligned with these columns when adding lines.
        ''' </summary>
        Public Property H_2_Imp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_2_ImpColumn), Me.dtIMP_016.H_2_ImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_2_ImpColumn), value, Me.dtIMP_016.H_2_ImpColumn.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_2_Imp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_2_ImpColumn), Me.dtIMP_016.H_2_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_2_1() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_2_1Column), Me.dtIMP_016.H_2_1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_2_1Column), value, Me.dtIMP_016.H_2_1Column.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_2_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_2_1Column), Me.dtIMP_016.H_2_1Column.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_2_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_2_2Column), Me.dtIMP_016.H_2_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_2_2Column), value, Me.dtIMP_016.H_2_2Column.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_2_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_2_2Column), Me.dtIMP_016.H_2_2Column.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_2_Res() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_2_ResColumn), Me.dtIMP_016.H_2_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_2_ResColumn), value, Me.dtIMP_016.H_2_ResColumn.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_2_Res(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_2_ResColumn), Me.dtIMP_016.H_2_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_2_Irap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_2_IrapColumn), Me.dtIMP_016.H_2_IrapColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_2_IrapColumn), value, Me.dtIMP_016.H_2_IrapColumn.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_2_Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_2_IrapColumn), Me.dtIMP_016.H_2_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
    
        ''' <summary>
        ''' The H_3 group has Imp, a single numbered amount, Res and Irap.
        ''' </summary>
        Public Property H_3_Imp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_3_ImpColumn), Me.dtIMP_016.H_3_ImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_3_ImpColumn), value, Me.dtIMP_016.H_3_ImpColumn.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_3_Imp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_3_ImpColumn), Me.dtIMP_016.H_3_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_3_1() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_3_1Column), Me.dtIMP_016.H_3_1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_3_1Column), value, Me.dtIMP_016.H_3_1Column.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_3_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_3_1Column), Me.dtIMP_016.H_3_1Column.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_3_Res() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_3_ResColumn), Me.dtIMP_016.H_3_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_3_ResColumn), value, Me.dtIMP_016.H_3_ResColumn.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_3_Res(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_3_ResColumn), Me.dtIMP_016.H_3_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_3_Irap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_3_IrapColumn), Me.dtIMP_016.H_3_IrapColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_3_IrapColumn), value, Me.dtIMP_016.H_3_IrapColumn.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_3_Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_3_IrapColumn), Me.dtIMP_016.H_3_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
    
        ''' <summary>
        ''' The Tot group carries Imp, three numbered amounts, Res and Irap, one for each kind of
        ''' column that appears in the H_1 to H_3 groups. Nothing in this row computes or checks
        ''' these totals. They are stored as set.
        ''' </summary>
        Public Property H_Tot_Imp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_ImpColumn), Me.dtIMP_016.H_Tot_ImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_Tot_ImpColumn), value, Me.dtIMP_016.H_Tot_ImpColumn.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_Tot_Imp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_ImpColumn), Me.dtIMP_016.H_Tot_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_Tot_1() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_1Column), Me.dtIMP_016.H_Tot_1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_Tot_1Column), value, Me.dtIMP_016.H_Tot_1Column.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_Tot_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_1Column), Me.dtIMP_016.H_Tot_1Column.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_Tot_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_2Column), Me.dtIMP_016.H_Tot_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_Tot_2Column), value, Me.dtIMP_016.H_Tot_2Column.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_Tot_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_2Column), Me.dtIMP_016.H_Tot_2Column.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_Tot_3() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_3Column), Me.dtIMP_016.H_Tot_3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_Tot_3Column), value, Me.dtIMP_016.H_Tot_3Column.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_Tot_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_3Column), Me.dtIMP_016.H_Tot_3Column.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_Tot_Res() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_ResColumn), Me.dtIMP_016.H_Tot_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_Tot_ResColumn), value, Me.dtIMP_016.H_Tot_ResColumn.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_Tot_Res(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_ResColumn), Me.dtIMP_016.H_Tot_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
    
        Public Property H_Tot_Irap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_IrapColumn), Me.dtIMP_016.H_Tot_IrapColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_Tot_IrapColumn), value, Me.dtIMP_016.H_Tot_IrapColumn.ColumnName)
            End Set
        End Property
    
        Public ReadOnly Property H_Tot_Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Tot_IrapColumn), Me.dtIMP_016.H_Tot_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
    
        ''' <summary>
        ''' The two note fields are read with GetFieldString and take no negative flag. The same
        ''' SetField call writes them, with a String value instead of a Decimal.
        ''' </summary>
        Public Property H_Annota1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_016.H_Annota1Column), Me.dtIMP_016.H_Annota1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_Annota1Column), value, Me.dtIMP_016.H_Annota1Column.ColumnName)
            End Set
        End Property
    
        Public Property H_Annota2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_016.H_Annota2Column), Me.dtIMP_016.H_Annota2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_Annota2Column), value, Me.dtIMP_016.H_Annota2Column.ColumnName)
            End Set
        End Property
    
        ''' <summary>
        ''' Unlike the other amounts, H_Plus_1_NoIrap has no overload taking the negative flag. Bridator
        ''' value can only be read with the flag fixed at False.
        ''' </summary>
        Public Property H_Plus_1_NoIrap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_016.H_Plus_1_NoIrapColumn), Me.dtIMP_016.H_Plus_1_NoIrapColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_016.H_Plus_1_NoIrapColumn), value, Me.dtIMP_016.H_Plus_1_NoIrapColumn.ColumnName)
            End Set
        End Property
    End Class
End Class
