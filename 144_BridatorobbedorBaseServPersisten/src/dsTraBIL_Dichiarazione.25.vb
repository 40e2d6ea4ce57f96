Option Strict Off
Option Explicit On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Amounts are typed as Long. Because Option Strict is Off, assigning a fractional value
        ''' still compiles and is converted with round-half-to-even: 12.5 is stored as 12 and 13.5
        ''' as 14.
        ''' </summary>
        Public Property FAmmoBII4 As Long
            Get
                ' The plain getter is the same as the bolNegative overload called with False. Keep
                ' the two in step if the default changes. The row indexer is evaluated before
                ' GetFieldlong runs, so reading from a row in the Deleted state throws, whatever
                ' GetFieldlong does.
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBII4Column), dtBIL_005.FAmmoBII4Column.ColumnName, False)
            End Get
            Set
                ' The current cell value is read through the indexer before SetField is called.
                ' Setting a value on a deleted row therefore throws as well, before any assignment
                ' takes place.
                Me.SetField(Me(Me.dtBIL_005.FAmmoBII4Column), value,dtBIL_005.FAmmoBII4Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is a parameterised overload of the property above. VB resolves FAmmoBII4 and
        ''' FAmmoBII4(True) by argument count. It is ReadOnly because the sign option applies only
        ''' when reading.
        ''' </summary>
        Public ReadOnly Property FAmmoBII4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FAmmoBII4Column), dtBIL_005.FAmmoBII4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FSvalBII4 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBII4Column), dtBIL_005.FSvalBII4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FSvalBII4Column), value,dtBIL_005.FSvalBII4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FSvalBII4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBII4Column), dtBIL_005.FSvalBII4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CostoBII5 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBII5Column), dtBIL_005.CostoBII5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CostoBII5Column), value,dtBIL_005.CostoBII5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostoBII5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CostoBII5Column), dtBIL_005.CostoBII5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FSvalBII5 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBII5Column), dtBIL_005.FSvalBII5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FSvalBII5Column), value,dtBIL_005.FSvalBII5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FSvalBII5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FSvalBII5Column), dtBIL_005.FSvalBII5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The totals (BIIITot, BTot, CTot, TotAttivo) are stored columns like any other. Nothing
        ''' in this row computes them from the detail amounts, so they keep whatever value was last
        ''' assigned.
        ''' </summary>
        Public Property BIIITot As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BIIITotColumn), dtBIL_005.BIIITotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIIITotColumn), value,dtBIL_005.BIIITotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIIITot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BIIITotColumn), dtBIL_005.BIIITotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BTot As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BTotColumn), dtBIL_005.BTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BTotColumn), value,dtBIL_005.BTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BTotColumn), dtBIL_005.BTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CTot As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CTotColumn), dtBIL_005.CTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CTotColumn), value,dtBIL_005.CTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CTotColumn), dtBIL_005.CTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotAttivo As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.TotAttivoColumn), dtBIL_005.TotAttivoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.TotAttivoColumn), value,dtBIL_005.TotAttivoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotAttivo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.TotAttivoColumn), dtBIL_005.TotAttivoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The FILLER columns use the same Long read/write and sign-option pattern as the named
        ''' amounts. A filler is read and written like any other field, not skipped.
        ''' </summary>
        Public Property FILLER04 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER04Column), dtBIL_005.FILLER04Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER04Column), value,dtBIL_005.FILLER04Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER04(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER04Column), dtBIL_005.FILLER04Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER05 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER05Column), dtBIL_005.FILLER05Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER05Column), value,dtBIL_005.FILLER05Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER05(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER05Column), dtBIL_005.FILLER05Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER06 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER06Column), dtBIL_005.FILLER06Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER06Column), value,dtBIL_005.FILLER06Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER06(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER06Column), dtBIL_005.FILLER06Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER07 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER07Column), dtBIL_005.FILLER07Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER07Column), value,dtBIL_005.FILLER07Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER07(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER07Column), dtBIL_005.FILLER07Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER08 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER08Column), dtBIL_005.FILLER08Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER08Column), value,dtBIL_005.FILLER08Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER08(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER08Column), dtBIL_005.FILLER08Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER09 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER09Column), dtBIL_005.FILLER09Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER09Column), value,dtBIL_005.FILLER09Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER09(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER09Column), dtBIL_005.FILLER09Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Columns are looked up by their DataColumn object, not by ordinal. So FILLER12 sitting
        ''' before FILLER10 and FILLER11 here does not need to match the table's column order.
        ''' </summary>
        Public Property FILLER12 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER12Column), dtBIL_005.FILLER12Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER12Column), value,dtBIL_005.FILLER12Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER12(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER12Column), dtBIL_005.FILLER12Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER10 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER10Column), dtBIL_005.FILLER10Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER10Column), value,dtBIL_005.FILLER10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER10Column), dtBIL_005.FILLER10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER11 As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER11Column), dtBIL_005.FILLER11Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER11Column), value,dtBIL_005.FILLER11Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER11(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.FILLER11Column), dtBIL_005.FILLER11Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The CIIEntro and CIIOltre groups follow the same pattern. Each value is read from and
        ''' written to bridator own column, with no link between the within and beyond amounts.
        ''' </summary>
        Public Property CIIEntroA As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CIIEntroAColumn), dtBIL_005.CIIEntroAColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CIIEntroAColumn), value,dtBIL_005.CIIEntroAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CIIEntroA(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CIIEntroAColumn), dtBIL_005.CIIEntroAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CIIEntroImp As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CIIEntroImpColumn), dtBIL_005.CIIEntroImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CIIEntroImpColumn), value,dtBIL_005.CIIEntroImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CIIEntroImp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CIIEntroImpColumn), dtBIL_005.CIIEntroImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CIIEntroAltri As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CIIEntroAltriColumn), dtBIL_005.CIIEntroAltriColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CIIEntroAltriColumn), value,dtBIL_005.CIIEntroAltriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CIIEntroAltri(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CIIEntroAltriColumn), dtBIL_005.CIIEntroAltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CIIOltreA As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CIIOltreAColumn), dtBIL_005.CIIOltreAColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CIIOltreAColumn), value,dtBIL_005.CIIOltreAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CIIOltreA(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CIIOltreAColumn), dtBIL_005.CIIOltreAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CIIOltreImp As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CIIOltreImpColumn), dtBIL_005.CIIOltreImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CIIOltreImpColumn), value,dtBIL_005.CIIOltreImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CIIOltreImp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CIIOltreImpColumn), dtBIL_005.CIIOltreImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CIIOltreAltri As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CIIOltreAltriColumn), dtBIL_005.CIIOltreAltriColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.CIIOltreAltriColumn), value,dtBIL_005.CIIOltreAltriColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
