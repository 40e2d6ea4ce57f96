Option Strict Off
Option Explicit On

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property AnnoPrec2_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec2_ProvColumn
                valore = Me(colonna)
                AnnoPrec2_Prov = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec2_Comuni() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec2_ComuniColumn
                valore = Me(colonna)
                AnnoPrec2_Comuni = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec2_ComuniColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec2_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec2_ComuniColumn
                valore = Me(colonna)
                AnnoPrec2_Comuni = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_GG() As Short
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_GGColumn
                valore = Me(colonna)
                AnnoPrec_GG = GetFieldshort(valore, colonna.ColumnName)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_GGColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public Property AnnoPrec_Beni() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_BeniColumn
                valore = Me(colonna)
                AnnoPrec_Beni = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_BeniColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_BeniColumn
                valore = Me(colonna)
                AnnoPrec_Beni = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_ImmA10() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmA10Column
                valore = Me(colonna)
                AnnoPrec_ImmA10 = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmA10Column
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmA10Column
                valore = Me(colonna)
                AnnoPrec_ImmA10 = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_ImmAb() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmAbColumn
                valore = Me(colonna)
                AnnoPrec_ImmAb = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmAbColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmAbColumn
                valore = Me(colonna)
                AnnoPrec_ImmAb = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_Imm() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmColumn
                valore = Me(colonna)
                AnnoPrec_Imm = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmColumn
                valore = Me(colonna)
                AnnoPrec_Imm = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_Altre() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_AltreColumn
                valore = Me(colonna)
                AnnoPrec_Altre = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_AltreColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_AltreColumn
                valore = Me(colonna)
                AnnoPrec_Altre = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_Ricavi() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_RicaviColumn
                valore = Me(colonna)
                AnnoPrec_Ricavi = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_RicaviColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_RicaviColumn
                valore = Me(colonna)
                AnnoPrec_Ricavi = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_IncRim() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_IncRimColumn
                valore = Me(colonna)
                AnnoPrec_IncRim = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_IncRimColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_IncRimColumn
                valore = Me(colonna)
                AnnoPrec_IncRim = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_Prov() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ProvColumn
                valore = Me(colonna)
                AnnoPrec_Prov = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ProvColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ProvColumn
                valore = Me(colonna)
                AnnoPrec_Prov = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_Comuni() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ComuniColumn
                valore = Me(colonna)
                AnnoPrec_Comuni = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ComuniColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ComuniColumn
                valore = Me(colonna)
                AnnoPrec_Comuni = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Beni() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_BeniColumn
                valore = Me(colonna)
                Med_Beni = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_BeniColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_BeniColumn
                valore = Me(colonna)
                Med_Beni = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_ImmA10() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmA10Column
                valore = Me(colonna)
                Med_ImmA10 = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmA10Column
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmA10Column
                valore = Me(colonna)
                Med_ImmA10 = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_ImmAb() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmAbColumn
                valore = Me(colonna)
                Med_ImmAb = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmAbColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmAbColumn
                valore = Me(colonna)
                Med_ImmAb = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Imm() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmColumn
                valore = Me(colonna)
                Med_Imm = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmColumn
                valore = Me(colonna)
                Med_Imm = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Altre() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_AltreColumn
                valore = Me(colonna)
                Med_Altre = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_AltreColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_AltreColumn
                valore = Me(colonna)
                Med_Altre = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Ricavi() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_RicaviColumn
                valore = Me(colonna)
                Med_Ricavi = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_RicaviColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_RicaviColumn
                valore = Me(colonna)
                Med_Ricavi = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_IncRim() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_IncRimColumn
                valore = Me(colonna)
                Med_IncRim = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_IncRimColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_IncRimColumn
                valore = Me(colonna)
                Med_IncRim = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Prov() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ProvColumn
                valore = Me(colonna)
                Med_Prov = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ProvColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ProvColumn
                valore = Me(colonna)
                Med_Prov = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Comuni() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ComuniColumn
                valore = Me(colonna)
                Med_Comuni = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ComuniColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ComuniColumn
                valore = Me(colonna)
                Med_Comuni = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property S12_c1() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c1Column
                valore = Me(colonna)
                S12_c1 = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c1Column
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property S12_c1(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c1Column
                valore = Me(colonna)
                S12_c1 = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property S12_c4() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c4Column
                valore = Me(colonna)
                S12_c4 = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c4Column
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property S12_c4(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c4Column
                valore = Me(colonna)
                S12_c4 = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
    End Class
    
End Class
