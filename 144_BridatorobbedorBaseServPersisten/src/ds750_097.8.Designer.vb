Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Microsoft.VisualBasic


Partial Public Class ds750_097
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property FlagRataI3L() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.FlagRataI3LColumn), Me.dt750_097.FlagRataI3LColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.FlagRataI3LColumn), value, Me.dt750_097.FlagRataI3LColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagRataII3L() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.FlagRataII3LColumn), Me.dt750_097.FlagRataII3LColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.FlagRataII3LColumn), value, Me.dt750_097.FlagRataII3LColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagRataIII3L() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.FlagRataIII3LColumn), Me.dt750_097.FlagRataIII3LColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.FlagRataIII3LColumn), value, Me.dt750_097.FlagRataIII3LColumn.ColumnName)
            End Set
        End Property
        
        Public Property TotCreCorr3L() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCreCorr3LColumn), Me.dt750_097.TotCreCorr3LColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.TotCreCorr3LColumn), value, Me.dt750_097.TotCreCorr3LColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCreCorr3L(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCreCorr3LColumn), Me.dt750_097.TotCreCorr3LColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoH3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoH3Column), Me.dt750_097.AnnoH3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoH3Column), value, Me.dt750_097.AnnoH3Column.ColumnName)
            End Set
        End Property
        
        Public Property CreGenH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreGenH3Column), Me.dt750_097.CreGenH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreGenH3Column), value, Me.dt750_097.CreGenH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreGenH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreGenH3Column), Me.dt750_097.CreGenH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreFebH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreFebH3Column), Me.dt750_097.CreFebH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreFebH3Column), value, Me.dt750_097.CreFebH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreFebH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreFebH3Column), Me.dt750_097.CreFebH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreMarH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreMarH3Column), Me.dt750_097.CreMarH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreMarH3Column), value, Me.dt750_097.CreMarH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreMarH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreMarH3Column), Me.dt750_097.CreMarH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreAprH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreAprH3Column), Me.dt750_097.CreAprH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreAprH3Column), value, Me.dt750_097.CreAprH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreAprH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreAprH3Column), Me.dt750_097.CreAprH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreMagH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreMagH3Column), Me.dt750_097.CreMagH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreMagH3Column), value, Me.dt750_097.CreMagH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreMagH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreMagH3Column), Me.dt750_097.CreMagH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreGiuH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreGiuH3Column), Me.dt750_097.CreGiuH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreGiuH3Column), value, Me.dt750_097.CreGiuH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreGiuH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreGiuH3Column), Me.dt750_097.CreGiuH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreLugH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreLugH3Column), Me.dt750_097.CreLugH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreLugH3Column), value, Me.dt750_097.CreLugH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreLugH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreLugH3Column), Me.dt750_097.CreLugH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreAgoH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreAgoH3Column), Me.dt750_097.CreAgoH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreAgoH3Column), value, Me.dt750_097.CreAgoH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreAgoH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreAgoH3Column), Me.dt750_097.CreAgoH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreSetH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreSetH3Column), Me.dt750_097.CreSetH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreSetH3Column), value, Me.dt750_097.CreSetH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreSetH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreSetH3Column), Me.dt750_097.CreSetH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreOttH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreOttH3Column), Me.dt750_097.CreOttH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreOttH3Column), value, Me.dt750_097.CreOttH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreOttH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreOttH3Column), Me.dt750_097.CreOttH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreNovH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreNovH3Column), Me.dt750_097.CreNovH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreNovH3Column), value, Me.dt750_097.CreNovH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreNovH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreNovH3Column), Me.dt750_097.CreNovH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreDicH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreDicH3Column), Me.dt750_097.CreDicH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreDicH3Column), value, Me.dt750_097.CreDicH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreDicH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreDicH3Column), Me.dt750_097.CreDicH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpDaPDS() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.ImpDaPDSColumn), Me.dt750_097.ImpDaPDSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.ImpDaPDSColumn), value, Me.dt750_097.ImpDaPDSColumn.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24I2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24I2Column), Me.dt750_097.NoTrasfF24I2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24I2Column), value, Me.dt750_097.NoTrasfF24I2Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoP8() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoP8Column), Me.dt750_097.AnnoP8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoP8Column), value, Me.dt750_097.AnnoP8Column.ColumnName)
            End Set
        End Property
        
        Public Property CreP8I() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IColumn), Me.dt750_097.CreP8IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreP8IColumn), value, Me.dt750_097.CreP8IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreP8I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IColumn), Me.dt750_097.CreP8IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreP8II() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IIColumn), Me.dt750_097.CreP8IIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreP8IIColumn), value, Me.dt750_097.CreP8IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreP8II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IIColumn), Me.dt750_097.CreP8IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreP8III() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IIIColumn), Me.dt750_097.CreP8IIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreP8IIIColumn), value, Me.dt750_097.CreP8IIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreP8III(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IIIColumn), Me.dt750_097.CreP8IIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NoTrasfF24I9() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24I9Column), Me.dt750_097.NoTrasfF24I9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24I9Column), value, Me.dt750_097.NoTrasfF24I9Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoI9() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoI9Column), Me.dt750_097.AnnoI9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoI9Column), value, Me.dt750_097.AnnoI9Column.ColumnName)
            End Set
        End Property
        
        Public Property TrasfF24_11() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_11Column), Me.dt750_097.TrasfF24_11Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.TrasfF24_11Column), value, Me.dt750_097.TrasfF24_11Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TrasfF24_11(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_11Column), Me.dt750_097.TrasfF24_11Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
