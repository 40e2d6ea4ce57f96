Partial Public Class ds750_097
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property DiCuiCredSismaL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.DiCuiCredSismaL1Column), Me.dt750_097.DiCuiCredSismaL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataISismaL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataISismaL1Column), Me.dt750_097.RataISismaL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataISismaL1Column), value, Me.dt750_097.RataISismaL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataISismaL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataISismaL1Column), Me.dt750_097.RataISismaL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIISismaL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIISismaL1Column), Me.dt750_097.RataIISismaL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIISismaL1Column), value, Me.dt750_097.RataIISismaL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIISismaL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIISismaL1Column), Me.dt750_097.RataIISismaL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIIISismaL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIISismaL1Column), Me.dt750_097.RataIIISismaL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIIISismaL1Column), value, Me.dt750_097.RataIIISismaL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIISismaL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIISismaL1Column), Me.dt750_097.RataIIISismaL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CredInvetTecnL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredInvetTecnL1Column), Me.dt750_097.CredInvetTecnL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CredInvetTecnL1Column), value, Me.dt750_097.CredInvetTecnL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CredInvetTecnL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredInvetTecnL1Column), Me.dt750_097.CredInvetTecnL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataITecnL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataITecnL1Column), Me.dt750_097.RataITecnL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataITecnL1Column), value, Me.dt750_097.RataITecnL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataITecnL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataITecnL1Column), Me.dt750_097.RataITecnL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIITecnL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIITecnL1Column), Me.dt750_097.RataIITecnL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIITecnL1Column), value, Me.dt750_097.RataIITecnL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIITecnL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIITecnL1Column), Me.dt750_097.RataIITecnL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIIITecnL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIITecnL1Column), Me.dt750_097.RataIIITecnL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIIITecnL1Column), value, Me.dt750_097.RataIIITecnL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIITecnL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIITecnL1Column), Me.dt750_097.RataIIITecnL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoL1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoL1Column), Me.dt750_097.AnnoL1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoL1Column), value, Me.dt750_097.AnnoL1Column.ColumnName)
            End Set
        End Property
        
        Public Property NumRateL3() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.NumRateL3Column), Me.dt750_097.NumRateL3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NumRateL3Column), value, Me.dt750_097.NumRateL3Column.ColumnName)
            End Set
        End Property
        
        Public Property RataIL3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIL3Column), Me.dt750_097.RataIL3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIL3Column), value, Me.dt750_097.RataIL3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIL3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIL3Column), Me.dt750_097.RataIL3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIIL3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIL3Column), Me.dt750_097.RataIIL3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIIL3Column), value, Me.dt750_097.RataIIL3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIL3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIL3Column), Me.dt750_097.RataIIL3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIIIL3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIIL3Column), Me.dt750_097.RataIIIL3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIIIL3Column), value, Me.dt750_097.RataIIIL3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIIL3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIIL3Column), Me.dt750_097.RataIIIL3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoL3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoL3Column), Me.dt750_097.AnnoL3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoL3Column), value, Me.dt750_097.AnnoL3Column.ColumnName)
            End Set
        End Property
        
        Public Property TrasfF24_9() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_9Column), Me.dt750_097.TrasfF24_9Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.TrasfF24_9Column), value, Me.dt750_097.TrasfF24_9Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TrasfF24_9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_9Column), Me.dt750_097.TrasfF24_9Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NoTrasfF24H8() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24H8Column), Me.dt750_097.NoTrasfF24H8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24H8Column), value, Me.dt750_097.NoTrasfF24H8Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24H9() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24H9Column), Me.dt750_097.NoTrasfF24H9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24H9Column), value, Me.dt750_097.NoTrasfF24H9Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF2481() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF2481Column), Me.dt750_097.NoTrasfF2481Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF2481Column), value, Me.dt750_097.NoTrasfF2481Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24H4() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24H4Column), Me.dt750_097.NoTrasfF24H4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24H4Column), value, Me.dt750_097.NoTrasfF24H4Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24H3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24H3Column), Me.dt750_097.NoTrasfF24H3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24H3Column), value, Me.dt750_097.NoTrasfF24H3Column.ColumnName)
            End Set
        End Property
        
        Public Property CalU5() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalU5Column), Me.dt750_097.CalU5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CalU5Column), value, Me.dt750_097.CalU5Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24F9() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24F9Column), Me.dt750_097.NoTrasfF24F9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24F9Column), value, Me.dt750_097.NoTrasfF24F9Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24C4() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24C4Column), Me.dt750_097.NoTrasfF24C4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24C4Column), value, Me.dt750_097.NoTrasfF24C4Column.ColumnName)
            End Set
        End Property
        
        Public Property U12NoF24() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.U12NoF24Column), Me.dt750_097.U12NoF24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.U12NoF24Column), value, Me.dt750_097.U12NoF24Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U12NoF24(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.U12NoF24Column), Me.dt750_097.U12NoF24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TrasfF24_10() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_10Column), Me.dt750_097.TrasfF24_10Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.TrasfF24_10Column), value, Me.dt750_097.TrasfF24_10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TrasfF24_10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_10Column), Me.dt750_097.TrasfF24_10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoM4() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoM4Column), Me.dt750_097.AnnoM4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoM4Column), value, Me.dt750_097.AnnoM4Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoI2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoI2Column), Me.dt750_097.AnnoI2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoI2Column), value, Me.dt750_097.AnnoI2Column.ColumnName)
            End Set
        End Property
        
        Public Property DatPresDichI2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.DatPresDichI2Column), Me.dt750_097.DatPresDichI2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.DatPresDichI2Column), value, Me.dt750_097.DatPresDichI2Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24L3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24L3Column), Me.dt750_097.NoTrasfF24L3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24L3Column), value, Me.dt750_097.NoTrasfF24L3Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
