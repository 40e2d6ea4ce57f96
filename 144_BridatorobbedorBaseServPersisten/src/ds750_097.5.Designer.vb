Option Strict On
Option Explicit On

Partial Public Class ds750_097
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property TrasfF24_4([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_4Column), Me.dt750_097.TrasfF24_4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoPresIst As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoPresIstColumn), Me.dt750_097.AnnoPresIstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_097.AnnoPresIstColumn), value, Me.dt750_097.AnnoPresIstColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreB4I As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IColumn), Me.dt750_097.CreB4IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreB4IColumn), value, Me.dt750_097.CreB4IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreB4I([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IColumn), Me.dt750_097.CreB4IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreB4II As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IIColumn), Me.dt750_097.CreB4IIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreB4IIColumn), value, Me.dt750_097.CreB4IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreB4II([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IIColumn), Me.dt750_097.CreB4IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreB4III As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IIIColumn), Me.dt750_097.CreB4IIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreB4IIIColumn), value, Me.dt750_097.CreB4IIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreB4III([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IIIColumn), Me.dt750_097.CreB4IIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoInv As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoInvColumn), Me.dt750_097.AnnoInvColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_097.AnnoInvColumn), value, Me.dt750_097.AnnoInvColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA9I As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA9IColumn), Me.dt750_097.CalCreA9IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA9IColumn), value, Me.dt750_097.CalCreA9IColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA9II As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA9IIColumn), Me.dt750_097.CalCreA9IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA9IIColumn), value, Me.dt750_097.CalCreA9IIColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA9III As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA9IIIColumn), Me.dt750_097.CalCreA9IIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA9IIIColumn), value, Me.dt750_097.CalCreA9IIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA3I As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA3IColumn), Me.dt750_097.CalCreA3IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA3IColumn), value, Me.dt750_097.CalCreA3IColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA3II As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA3IIColumn), Me.dt750_097.CalCreA3IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA3IIColumn), value, Me.dt750_097.CalCreA3IIColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA3III As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA3IIIColumn), Me.dt750_097.CalCreA3IIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA3IIIColumn), value, Me.dt750_097.CalCreA3IIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property AnnoCompC2 As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoCompC2Column), Me.dt750_097.AnnoCompC2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_097.AnnoCompC2Column), value, Me.dt750_097.AnnoCompC2Column.ColumnName)
            End Set
        End Property
        
        Public Property TotCreCorrA3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCreCorrA3Column), Me.dt750_097.TotCreCorrA3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_097.TotCreCorrA3Column), value, Me.dt750_097.TotCreCorrA3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCreCorrA3([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCreCorrA3Column), Me.dt750_097.TotCreCorrA3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotCrePrec As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCrePrecColumn), Me.dt750_097.TotCrePrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_097.TotCrePrecColumn), value, Me.dt750_097.TotCrePrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCrePrec([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCrePrecColumn), Me.dt750_097.TotCrePrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TrasfF24_5 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_5Column), Me.dt750_097.TrasfF24_5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_097.TrasfF24_5Column), value, Me.dt750_097.TrasfF24_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TrasfF24_5([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_5Column), Me.dt750_097.TrasfF24_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IRataC As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IRataCColumn), Me.dt750_097.IRataCColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.IRataCColumn), value, Me.dt750_097.IRataCColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IRataC([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IRataCColumn), Me.dt750_097.IRataCColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIRataC As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IIRataCColumn), Me.dt750_097.IIRataCColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.IIRataCColumn), value, Me.dt750_097.IIRataCColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIRataC([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IIRataCColumn), Me.dt750_097.IIRataCColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIIRataC As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IIIRataCColumn), Me.dt750_097.IIIRataCColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.IIIRataCColumn), value, Me.dt750_097.IIIRataCColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIIRataC([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IIIRataCColumn), Me.dt750_097.IIIRataCColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoC As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoCColumn), Me.dt750_097.AnnoCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_097.AnnoCColumn), value, Me.dt750_097.AnnoCColumn.ColumnName)
            End Set
        End Property
        
        Public Property TrasfF24_6 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_6Column), Me.dt750_097.TrasfF24_6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_097.TrasfF24_6Column), value, Me.dt750_097.TrasfF24_6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TrasfF24_6([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_6Column), Me.dt750_097.TrasfF24_6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D150Euro As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.D150EuroColumn), Me.dt750_097.D150EuroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_097.D150EuroColumn), value, Me.dt750_097.D150EuroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D150Euro([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.D150EuroColumn), Me.dt750_097.D150EuroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoCosD1 As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoCosD1Column), Me.dt750_097.AnnoCosD1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_097.AnnoCosD1Column), value, Me.dt750_097.AnnoCosD1Column.ColumnName)
            End Set
        End Property
        
        Public Property CreC7I As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IColumn), Me.dt750_097.CreC7IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreC7IColumn), value, Me.dt750_097.CreC7IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreC7I([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IColumn), Me.dt750_097.CreC7IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreC7II As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IIColumn), Me.dt750_097.CreC7IIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreC7IIColumn), value, Me.dt750_097.CreC7IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreC7II([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IIColumn), Me.dt750_097.CreC7IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreC7III As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IIIColumn), Me.dt750_097.CreC7IIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreC7IIIColumn), value, Me.dt750_097.CreC7IIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreC7III([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IIIColumn), Me.dt750_097.CreC7IIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CalCreC7I As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreC7IColumn), Me.dt750_097.CalCreC7IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreC7IColumn), value, Me.dt750_097.CalCreC7IColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreC7II As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreC7IIColumn), Me.dt750_097.CalCreC7IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreC7IIColumn), value, Me.dt750_097.CalCreC7IIColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
