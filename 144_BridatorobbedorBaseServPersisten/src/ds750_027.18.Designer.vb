Option Strict Off
Option Explicit On

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property S18_c5_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S18_c5_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S18_c5_IresColumn.ColumnName)
                Me(Me.dt750_027.S18_c5_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S18_c5_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S18_c5_IresColumn.ColumnName)
                Me(Me.dt750_027.S18_c5_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S18_c5_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S18_c5_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S18_c5_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S18_c5_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S19_c1_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c1_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c1_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c1_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S19_c1_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S19_c1_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c1_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S19_c1_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c1_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c1_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S19_c1_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S19_c2_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c2_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c2_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c2_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S19_c2_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S19_c2_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c2_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S19_c2_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c2_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c2_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S19_c2_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S19_c3_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c3_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c3_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c3_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S19_c3_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S19_c3_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c3_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S19_c3_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c3_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c3_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S19_c3_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S19_c4_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c4_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c4_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c4_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S19_c4_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S19_c4_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c4_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S19_c4_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c4_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c4_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S19_c4_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S20_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S20_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S20_IresColumn.ColumnName)
                Me(Me.dt750_027.S20_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S20_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S20_IresColumn.ColumnName)
                Me(Me.dt750_027.S20_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S20_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S20_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S20_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S20_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property ImpSosDedExRF() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExRFColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExRFColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExRFColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExRFColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.ImpSosDedExRFColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExRFColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property ImpSosDedExRF(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExRFColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExRFColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ImpSosDedExRFColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property ImpSosDedExTra() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExTraColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExTraColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExTraColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExTraColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.ImpSosDedExTraColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExTraColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property ImpSosDedExTra(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExTraColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExTraColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ImpSosDedExTraColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property ImpSosDedExMan() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExManColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExManColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExManColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExManColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.ImpSosDedExManColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExManColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property ImpSosDedExMan(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExManColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExManColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ImpSosDedExManColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property N3DaRE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N3DaREColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N3DaREColumn.ColumnName)
                Me(Me.dt750_027.N3DaREColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.N3DaREColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.N3DaREColumn.ColumnName)
                Me(Me.dt750_027.N3DaREColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property N3DaRE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N3DaREColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N3DaREColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.N3DaREColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property N3DaRE_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N3DaRE_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N3DaRE_IresColumn.ColumnName)
                Me(Me.dt750_027.N3DaRE_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.N3DaRE_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.N3DaRE_IresColumn.ColumnName)
                Me(Me.dt750_027.N3DaRE_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property N3DaRE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N3DaRE_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N3DaRE_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.N3DaRE_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property N17ErogCalam() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.N17ErogCalamColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.N17ErogCalamColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property N17ErogCalamTra() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamTraColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamTraColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamTraColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamTraColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.N17ErogCalamTraColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamTraColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalamTra(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamTraColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamTraColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.N17ErogCalamTraColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property N17ErogCalamMan() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamManColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamManColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamManColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamManColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.N17ErogCalamManColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamManColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalamMan(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamManColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamManColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.N17ErogCalamManColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property NumRighiS45() As Short
            Get
                Dim obj As Object = Me(Me.dt750_027.NumRighiS45Column)
                Dim ris As Short = MyBase.GetFieldShort(obj, Me.dt750_027.NumRighiS45Column.ColumnName)
                Me(Me.dt750_027.NumRighiS45Column) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.NumRighiS45Column)
                MyBase.SetField(Of Short)(obj, value, Me.dt750_027.NumRighiS45Column.ColumnName)
                Me(Me.dt750_027.NumRighiS45Column) = obj
            End Set
        End Property
        
        Public Property CI_RedE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedEColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedEColumn.ColumnName)
                Me(Me.dt750_027.CI_RedEColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.CI_RedEColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.CI_RedEColumn.ColumnName)
                Me(Me.dt750_027.CI_RedEColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property CI_RedE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedEColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.CI_RedEColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property CI_RedF() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedFColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedFColumn.ColumnName)
                Me(Me.dt750_027.CI_RedFColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.CI_RedFColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.CI_RedFColumn.ColumnName)
                Me(Me.dt750_027.CI_RedFColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property CI_RedF(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedFColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedFColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.CI_RedFColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property CI_RedG() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedGColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedGColumn.ColumnName)
                Me(Me.dt750_027.CI_RedGColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.CI_RedGColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.CI_RedGColumn.ColumnName)
                Me(Me.dt750_027.CI_RedGColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property CI_RedG(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedGColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedGColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.CI_RedGColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property CI_RedD() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedDColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedDColumn.ColumnName)
                Me(Me.dt750_027.CI_RedDColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.CI_RedDColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.CI_RedDColumn.ColumnName)
                Me(Me.dt750_027.CI_RedDColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property CI_RedD(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedDColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedDColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.CI_RedDColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property ReddImmEsIVIE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddImmEsIVIEColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ReddImmEsIVIEColumn.ColumnName)
                Me(Me.dt750_027.ReddImmEsIVIEColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.ReddImmEsIVIEColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.ReddImmEsIVIEColumn.ColumnName)
                Me(Me.dt750_027.ReddImmEsIVIEColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property ReddImmEsIVIE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddImmEsIVIEColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ReddImmEsIVIEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ReddImmEsIVIEColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S124DetrTotStartUpc3() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpc3Column)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName)
                Me(Me.dt750_027.S124DetrTotStartUpc3Column) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpc3Column)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName)
                Me(Me.dt750_027.S124DetrTotStartUpc3Column) = obj
            End Set
        End Property
        
        Public ReadOnly Property S124DetrTotStartUpc3(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpc3Column)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName, bolNegative)
                Me(Me.dt750_027.S124DetrTotStartUpc3Column) = obj
                Return ris
            End Get
        End Property
        
        Public Property S124DetrTotPMc4() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMc4Column)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S124DetrTotPMc4Column.ColumnName)
                Me(Me.dt750_027.S124DetrTotPMc4Column) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMc4Column)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S124DetrTotPMc4Column.ColumnName)
                Me(Me.dt750_027.S124DetrTotPMc4Column) = obj
            End Set
        End Property
        
        Public ReadOnly Property S124DetrTotPMc4(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMc4Column)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S124DetrTotPMc4Column.ColumnName, bolNegative)
                Me(Me.dt750_027.S124DetrTotPMc4Column) = obj
                Return ris
            End Get
        End Property
        
        Public Property ImpDaPDS() As Short
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpDaPDSColumn)
                Dim ris As Short = MyBase.GetFieldShort(obj, Me.dt750_027.ImpDaPDSColumn.ColumnName)
                Me(Me.dt750_027.ImpDaPDSColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.ImpDaPDSColumn)
                MyBase.SetField(Of Short)(obj, value, Me.dt750_027.ImpDaPDSColumn.ColumnName)
                Me(Me.dt750_027.ImpDaPDSColumn) = obj
            End Set
        End Property
        
    End Class
    
End Class
