Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Every amount is exposed as a Long. Callers exchange whole numbers only, and any
        ''' conversion between the stored cell and Long happens inside GetFieldlong and SetField
        ''' rather than here.
        ''' </summary>
        Public Property SaldoIniC2() As Long
            Get
                ' The parameterless getter always passes False to GetFieldlong. It therefore
                ' returns exactly what SaldoIniC2(False) returns, and every amount in this row
                ' keeps that same pairing.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.SaldoIniC2Column), Me.dtBIL_006.SaldoIniC2Column.ColumnName, False)
            End Get
            Set
                ' The value goes to SetField as given, with no sign flag. The bolNegative choice
                ' exists only when reading, so a write has one form whichever way the amount is
                ' later read back.
                Me.SetField(Of Long)(Me(Me.dtBIL_006.SaldoIniC2Column), value, Me.dtBIL_006.SaldoIniC2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This read-only overload shares bridator name with the read-write SaldoIniC2 property, and
        ''' Visual Basic tells them apart only by the Boolean argument. So row.SaldoIniC2 and
        ''' row.SaldoIniC2(True) reach different getters, and assignment is possible only through
        ''' the parameterless form.
        ''' </summary>
        Public ReadOnly Property SaldoIniC2(ByVal bolNegative As Boolean) As Long
            Get
                ' The column object and bridator ColumnName are passed side by side, so both must come
                ' from the same column. When a block is copied to add an amount, replacing only
                ' one of them leaves the name handed to GetFieldlong describing a different cell
                ' from the one actually read.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.SaldoIniC2Column), Me.dtBIL_006.SaldoIniC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AumCapSocC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AumCapSocC2Column), Me.dtBIL_006.AumCapSocC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AumCapSocC2Column), value, Me.dtBIL_006.AumCapSocC2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The overload passes the caller's flag straight through. Bridator result depends entirely on
        ''' how GetFieldlong treats bolNegative for this column, and only the False case is
        ''' guaranteed to match the parameterless getter.
        ''' </summary>
        Public ReadOnly Property AumCapSocC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AumCapSocC2Column), Me.dtBIL_006.AumCapSocC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VersamAziC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VersamAziC2Column), Me.dtBIL_006.VersamAziC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.VersamAziC2Column), value, Me.dtBIL_006.VersamAziC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VersamAziC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VersamAziC2Column), Me.dtBIL_006.VersamAziC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdEsPreC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC2Column), Me.dtBIL_006.PerdEsPreC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PerdEsPreC2Column), value, Me.dtBIL_006.PerdEsPreC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdEsPreC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC2Column), Me.dtBIL_006.PerdEsPreC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdEsCorC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC2Column), Me.dtBIL_006.PerdEsCorC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PerdEsCorC2Column), value, Me.dtBIL_006.PerdEsCorC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdEsCorC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC2Column), Me.dtBIL_006.PerdEsCorC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DividendiC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.DividendiC2Column), Me.dtBIL_006.DividendiC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.DividendiC2Column), value, Me.dtBIL_006.DividendiC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DividendiC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.DividendiC2Column), Me.dtBIL_006.DividendiC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiPerdEsC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC2Column), Me.dtBIL_006.UtiPerdEsC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.UtiPerdEsC2Column), value, Me.dtBIL_006.UtiPerdEsC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiPerdEsC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC2Column), Me.dtBIL_006.UtiPerdEsC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DifferenzeC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.DifferenzeC2Column), Me.dtBIL_006.DifferenzeC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.DifferenzeC2Column), value, Me.dtBIL_006.DifferenzeC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DifferenzeC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.DifferenzeC2Column), Me.dtBIL_006.DifferenzeC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriMoviC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AltriMoviC2Column), Me.dtBIL_006.AltriMoviC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AltriMoviC2Column), value, Me.dtBIL_006.AltriMoviC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriMoviC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AltriMoviC2Column), Me.dtBIL_006.AltriMoviC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' SaldoChiuC2 is stored like any other column through bridator own setter. Nothing in this row
        ''' derives it from the other C2 amounts, so it changes only when it is assigned.
        ''' </summary>
        Public Property SaldoChiuC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC2Column), Me.dtBIL_006.SaldoChiuC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.SaldoChiuC2Column), value, Me.dtBIL_006.SaldoChiuC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldoChiuC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC2Column), Me.dtBIL_006.SaldoChiuC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The C3 group repeats the C2 accessors with the same prefixes. Each of bridator four column
        ''' references per amount must point at a C3 column. A leftover C2 reference in a setter,
        ''' for example, would write one cell while the getters read another.
        ''' </summary>
        Public Property SaldoIniC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.SaldoIniC3Column), Me.dtBIL_006.SaldoIniC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.SaldoIniC3Column), value, Me.dtBIL_006.SaldoIniC3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldoIniC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.SaldoIniC3Column), Me.dtBIL_006.SaldoIniC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AumCapSocC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AumCapSocC3Column), Me.dtBIL_006.AumCapSocC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AumCapSocC3Column), value, Me.dtBIL_006.AumCapSocC3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AumCapSocC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AumCapSocC3Column), Me.dtBIL_006.AumCapSocC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VersamAziC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VersamAziC3Column), Me.dtBIL_006.VersamAziC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.VersamAziC3Column), value, Me.dtBIL_006.VersamAziC3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VersamAziC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.VersamAziC3Column), Me.dtBIL_006.VersamAziC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdEsPreC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC3Column), Me.dtBIL_006.PerdEsPreC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PerdEsPreC3Column), value, Me.dtBIL_006.PerdEsPreC3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdEsPreC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC3Column), Me.dtBIL_006.PerdEsPreC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdEsCorC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC3Column), Me.dtBIL_006.PerdEsCorC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.PerdEsCorC3Column), value, Me.dtBIL_006.PerdEsCorC3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdEsCorC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC3Column), Me.dtBIL_006.PerdEsCorC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DividendiC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.DividendiC3Column), Me.dtBIL_006.DividendiC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.DividendiC3Column), value, Me.dtBIL_006.DividendiC3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DividendiC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.DividendiC3Column), Me.dtBIL_006.DividendiC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiPerdEsC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC3Column), Me.dtBIL_006.UtiPerdEsC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.UtiPerdEsC3Column), value, Me.dtBIL_006.UtiPerdEsC3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiPerdEsC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC3Column), Me.dtBIL_006.UtiPerdEsC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DifferenzeC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.DifferenzeC3Column), Me.dtBIL_006.DifferenzeC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.DifferenzeC3Column), value, Me.dtBIL_006.DifferenzeC3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DifferenzeC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.DifferenzeC3Column), Me.dtBIL_006.DifferenzeC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriMoviC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AltriMoviC3Column), Me.dtBIL_006.AltriMoviC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AltriMoviC3Column), value, Me.dtBIL_006.AltriMoviC3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriMoviC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AltriMoviC3Column), Me.dtBIL_006.AltriMoviC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SaldoChiuC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC3Column), Me.dtBIL_006.SaldoChiuC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.SaldoChiuC3Column), value, Me.dtBIL_006.SaldoChiuC3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldoChiuC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC3Column), Me.dtBIL_006.SaldoChiuC3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The C4 group follows the same pattern as the C2 and C3 groups. A C4 amount needs both
        ''' the read-write property and the bolNegative overload, each naming bridator own C4 column in
        ''' every call.
        ''' </summary>
        Public Property SaldoIniC4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.SaldoIniC4Column), Me.dtBIL_006.SaldoIniC4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.SaldoIniC4Column), value, Me.dtBIL_006.SaldoIniC4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldoIniC4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.SaldoIniC4Column), Me.dtBIL_006.SaldoIniC4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AumCapSocC4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AumCapSocC4Column), Me.dtBIL_006.AumCapSocC4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.AumCapSocC4Column), value, Me.dtBIL_006.AumCapSocC4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AumCapSocC4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AumCapSocC4Column), Me.dtBIL_006.AumCapSocC4Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
