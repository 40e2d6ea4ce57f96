Option Strict Off
Option Explicit On
Option Infer Off

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports System.ComponentModel

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Perd_RH_F() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_FColumn), Me.dt750_027.Perd_RH_FColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RH_FColumn), value, Me.dt750_027.Perd_RH_FColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_F(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_FColumn), Me.dt750_027.Perd_RH_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RH_G() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_GColumn), Me.dt750_027.Perd_RH_GColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RH_GColumn), value, Me.dt750_027.Perd_RH_GColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_G(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_GColumn), Me.dt750_027.Perd_RH_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RH_D() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_DColumn), Me.dt750_027.Perd_RH_DColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RH_DColumn), value, Me.dt750_027.Perd_RH_DColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_D(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_DColumn), Me.dt750_027.Perd_RH_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RH_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_ResColumn), Me.dt750_027.Perd_RH_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RH_ResColumn), value, Me.dt750_027.Perd_RH_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_ResColumn), Me.dt750_027.Perd_RH_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ProvColumn), Me.dt750_027.Perd_RF_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RF_ProvColumn), value, Me.dt750_027.Perd_RF_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ProvColumn), Me.dt750_027.Perd_RF_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_D() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_DColumn), Me.dt750_027.Perd_RF_DColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RF_DColumn), value, Me.dt750_027.Perd_RF_DColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_D(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_DColumn), Me.dt750_027.Perd_RF_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_HColumn), Me.dt750_027.Perd_RF_HColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RF_HColumn), value, Me.dt750_027.Perd_RF_HColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_HColumn), Me.dt750_027.Perd_RF_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ResColumn), Me.dt750_027.Perd_RF_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RF_ResColumn), value, Me.dt750_027.Perd_RF_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ResColumn), Me.dt750_027.Perd_RF_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ProvColumn), Me.dt750_027.Perd_RG_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RG_ProvColumn), value, Me.dt750_027.Perd_RG_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ProvColumn), Me.dt750_027.Perd_RG_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_D() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_DColumn), Me.dt750_027.Perd_RG_DColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RG_DColumn), value, Me.dt750_027.Perd_RG_DColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_D(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_DColumn), Me.dt750_027.Perd_RG_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_HColumn), Me.dt750_027.Perd_RG_HColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RG_HColumn), value, Me.dt750_027.Perd_RG_HColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_HColumn), Me.dt750_027.Perd_RG_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ResColumn), Me.dt750_027.Perd_RG_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RG_ResColumn), value, Me.dt750_027.Perd_RG_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ResColumn), Me.dt750_027.Perd_RG_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ProvColumn), Me.dt750_027.Perd_RS134c5_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c5_ProvColumn), value, Me.dt750_027.Perd_RS134c5_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ProvColumn), Me.dt750_027.Perd_RS134c5_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_HColumn), Me.dt750_027.Perd_RS134c5_HColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c5_HColumn), value, Me.dt750_027.Perd_RS134c5_HColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_HColumn), Me.dt750_027.Perd_RS134c5_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ResColumn), Me.dt750_027.Perd_RS134c5_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c5_ResColumn), value, Me.dt750_027.Perd_RS134c5_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ResColumn), Me.dt750_027.Perd_RS134c5_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ProvColumn), Me.dt750_027.Perd_RS134c6_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c6_ProvColumn), value, Me.dt750_027.Perd_RS134c6_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ProvColumn), Me.dt750_027.Perd_RS134c6_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_HColumn), Me.dt750_027.Perd_RS134c6_HColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c6_HColumn), value, Me.dt750_027.Perd_RS134c6_HColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_HColumn), Me.dt750_027.Perd_RS134c6_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ResColumn), Me.dt750_027.Perd_RS134c6_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c6_ResColumn), value, Me.dt750_027.Perd_RS134c6_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ResColumn), Me.dt750_027.Perd_RS134c6_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_ProvColumn), Me.dt750_027.Perd_RS134c7_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_ProvColumn), value, Me.dt750_027.Perd_RS134c7_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_ProvColumn), Me.dt750_027.Perd_RS134c7_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_F() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_FColumn), Me.dt750_027.Perd_RS134c7_FColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_FColumn), value, Me.dt750_027.Perd_RS134c7_FColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_F(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_FColumn), Me.dt750_027.Perd_RS134c7_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_G() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_GColumn), Me.dt750_027.Perd_RS134c7_GColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_GColumn), value, Me.dt750_027.Perd_RS134c7_GColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_G(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_GColumn), Me.dt750_027.Perd_RS134c7_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_ResColumn), Me.dt750_027.Perd_RS134c7_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_ResColumn), value, Me.dt750_027.Perd_RS134c7_ResColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
