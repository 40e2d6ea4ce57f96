Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ElimDiv01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimDiv01Column), Me.dtBIL_006.ElimDiv01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ElimDiv01Column), value, Me.dtBIL_006.ElimDiv01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ElimDiv01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimDiv01Column), Me.dtBIL_006.ElimDiv01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ElimDiv02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimDiv02Column), Me.dtBIL_006.ElimDiv02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ElimDiv02Column), value, Me.dtBIL_006.ElimDiv02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ElimDiv02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimDiv02Column), Me.dtBIL_006.ElimDiv02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ElimCess01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimCess01Column), Me.dtBIL_006.ElimCess01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ElimCess01Column), value, Me.dtBIL_006.ElimCess01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ElimCess01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimCess01Column), Me.dtBIL_006.ElimCess01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ElimCess02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimCess02Column), Me.dtBIL_006.ElimCess02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ElimCess02Column), value, Me.dtBIL_006.ElimCess02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ElimCess02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimCess02Column), Me.dtBIL_006.ElimCess02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltreVar01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltreVar01Column), Me.dtBIL_006.AltreVar01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.AltreVar01Column), value, Me.dtBIL_006.AltreVar01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltreVar01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltreVar01Column), Me.dtBIL_006.AltreVar01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltreVar02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltreVar02Column), Me.dtBIL_006.AltreVar02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.AltreVar02Column), value, Me.dtBIL_006.AltreVar02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltreVar02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltreVar02Column), Me.dtBIL_006.AltreVar02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ArrEuro01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ArrEuro01Column), Me.dtBIL_006.ArrEuro01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ArrEuro01Column), value, Me.dtBIL_006.ArrEuro01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ArrEuro01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ArrEuro01Column), Me.dtBIL_006.ArrEuro01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ArrEuro02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ArrEuro02Column), Me.dtBIL_006.ArrEuro02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ArrEuro02Column), value, Me.dtBIL_006.ArrEuro02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ArrEuro02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ArrEuro02Column), Me.dtBIL_006.ArrEuro02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PatrNetto01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PatrNetto01Column), Me.dtBIL_006.PatrNetto01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.PatrNetto01Column), value, Me.dtBIL_006.PatrNetto01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PatrNetto01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PatrNetto01Column), Me.dtBIL_006.PatrNetto01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PatrNetto02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PatrNetto02Column), Me.dtBIL_006.PatrNetto02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.PatrNetto02Column), value, Me.dtBIL_006.PatrNetto02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PatrNetto02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PatrNetto02Column), Me.dtBIL_006.PatrNetto02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BilConsolidato01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.BilConsolidato01Column), Me.dtBIL_006.BilConsolidato01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.BilConsolidato01Column), value, Me.dtBIL_006.BilConsolidato01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BilConsolidato01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.BilConsolidato01Column), Me.dtBIL_006.BilConsolidato01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BilConsolidato02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.BilConsolidato02Column), Me.dtBIL_006.BilConsolidato02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.BilConsolidato02Column), value, Me.dtBIL_006.BilConsolidato02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BilConsolidato02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.BilConsolidato02Column), Me.dtBIL_006.BilConsolidato02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SaldoIniC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.SaldoIniC1Column), Me.dtBIL_006.SaldoIniC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.SaldoIniC1Column), value, Me.dtBIL_006.SaldoIniC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldoIniC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.SaldoIniC1Column), Me.dtBIL_006.SaldoIniC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AumCapSocC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AumCapSocC1Column), Me.dtBIL_006.AumCapSocC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.AumCapSocC1Column), value, Me.dtBIL_006.AumCapSocC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AumCapSocC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AumCapSocC1Column), Me.dtBIL_006.AumCapSocC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VersamAziC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.VersamAziC1Column), Me.dtBIL_006.VersamAziC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.VersamAziC1Column), value, Me.dtBIL_006.VersamAziC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VersamAziC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.VersamAziC1Column), Me.dtBIL_006.VersamAziC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdEsPreC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC1Column), Me.dtBIL_006.PerdEsPreC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.PerdEsPreC1Column), value, Me.dtBIL_006.PerdEsPreC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdEsPreC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC1Column), Me.dtBIL_006.PerdEsPreC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdEsCorC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC1Column), Me.dtBIL_006.PerdEsCorC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.PerdEsCorC1Column), value, Me.dtBIL_006.PerdEsCorC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdEsCorC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC1Column), Me.dtBIL_006.PerdEsCorC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DividendiC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.DividendiC1Column), Me.dtBIL_006.DividendiC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.DividendiC1Column), value, Me.dtBIL_006.DividendiC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DividendiC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.DividendiC1Column), Me.dtBIL_006.DividendiC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiPerdEsC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC1Column), Me.dtBIL_006.UtiPerdEsC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.UtiPerdEsC1Column), value, Me.dtBIL_006.UtiPerdEsC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiPerdEsC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC1Column), Me.dtBIL_006.UtiPerdEsC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DifferenzeC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.DifferenzeC1Column), Me.dtBIL_006.DifferenzeC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.DifferenzeC1Column), value, Me.dtBIL_006.DifferenzeC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DifferenzeC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.DifferenzeC1Column), Me.dtBIL_006.DifferenzeC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriMoviC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltriMoviC1Column), Me.dtBIL_006.AltriMoviC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.AltriMoviC1Column), value, Me.dtBIL_006.AltriMoviC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriMoviC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltriMoviC1Column), Me.dtBIL_006.AltriMoviC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SaldoChiuC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC1Column), Me.dtBIL_006.SaldoChiuC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.SaldoChiuC1Column), value, Me.dtBIL_006.SaldoChiuC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldoChiuC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC1Column), Me.dtBIL_006.SaldoChiuC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
