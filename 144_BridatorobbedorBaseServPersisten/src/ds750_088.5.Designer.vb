Option Strict On
Option Explicit On

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_088 As _750_088DataTable
        
        Public Property CompIva() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompIvaColumn), Me.dt750_088.CompIvaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompIvaColumn), value, Me.dt750_088.CompIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompVO() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompVOColumn), Me.dt750_088.CompVOColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompVOColumn), value, Me.dt750_088.CompVOColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompRedd() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.CompReddColumn), Me.dt750_088.CompReddColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.CompReddColumn), value, Me.dt750_088.CompReddColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcISA() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_088.CalcISAColumn), Me.dt750_088.CalcISAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_088.CalcISAColumn), value, Me.dt750_088.CalcISAColumn.ColumnName)
            End Set
        End Property
        
        Public Property ISA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.ISAColumn), Me.dt750_088.ISAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.ISAColumn), value, Me.dt750_088.ISAColumn.ColumnName)
            End Set
        End Property
        
        Public Property RettPrimaPres() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RettPrimaPresColumn), Me.dt750_088.RettPrimaPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RettPrimaPresColumn), value, Me.dt750_088.RettPrimaPresColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatPresDich() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresDichColumn), Me.dt750_088.DatPresDichColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DatPresDichColumn), value, Me.dt750_088.DatPresDichColumn.ColumnName)
            End Set
        End Property
        
        Public Property RettPrimaPresIRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RettPrimaPresIRAPColumn), Me.dt750_088.RettPrimaPresIRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RettPrimaPresIRAPColumn), value, Me.dt750_088.RettPrimaPresIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatPresDich_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.DatPresDich_IRAPColumn), Me.dt750_088.DatPresDich_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.DatPresDich_IRAPColumn), value, Me.dt750_088.DatPresDich_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property BarISARH() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.BarISARHColumn), Me.dt750_088.BarISARHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.BarISARHColumn), value, Me.dt750_088.BarISARHColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntErroriCont() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.IntErroriContColumn), Me.dt750_088.IntErroriContColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.IntErroriContColumn), value, Me.dt750_088.IntErroriContColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntErroriContIRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.IntErroriContIRAPColumn), Me.dt750_088.IntErroriContIRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.IntErroriContIRAPColumn), value, Me.dt750_088.IntErroriContIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichAC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichACColumn), Me.dt750_088.RichACColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichACColumn), value, Me.dt750_088.RichACColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichFC() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichFCColumn), Me.dt750_088.RichFCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichFCColumn), value, Me.dt750_088.RichFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichOP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichOPColumn), Me.dt750_088.RichOPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichOPColumn), value, Me.dt750_088.RichOPColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichAColumn), Me.dt750_088.RichAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichAColumn), value, Me.dt750_088.RichAColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichB() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichBColumn), Me.dt750_088.RichBColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichBColumn), value, Me.dt750_088.RichBColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichD() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichDColumn), Me.dt750_088.RichDColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichDColumn), value, Me.dt750_088.RichDColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichE() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichEColumn), Me.dt750_088.RichEColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichEColumn), value, Me.dt750_088.RichEColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichF() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichFColumn), Me.dt750_088.RichFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichFColumn), value, Me.dt750_088.RichFColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichGColumn), Me.dt750_088.RichGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichGColumn), value, Me.dt750_088.RichGColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichTR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichTRColumn), Me.dt750_088.RichTRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichTRColumn), value, Me.dt750_088.RichTRColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichH() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichHColumn), Me.dt750_088.RichHColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichHColumn), value, Me.dt750_088.RichHColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichIrapColumn), Me.dt750_088.RichIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichIrapColumn), value, Me.dt750_088.RichIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichJ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichJColumn), Me.dt750_088.RichJColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichJColumn), value, Me.dt750_088.RichJColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichO_I() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichO_IColumn), Me.dt750_088.RichO_IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichO_IColumn), value, Me.dt750_088.RichO_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichO_II() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichO_IIColumn), Me.dt750_088.RichO_IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichO_IIColumn), value, Me.dt750_088.RichO_IIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichO_II_2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichO_II_2Column), Me.dt750_088.RichO_II_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichO_II_2Column), value, Me.dt750_088.RichO_II_2Column.ColumnName)
            End Set
        End Property
        
        Public Property RichO_II_3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichO_II_3Column), Me.dt750_088.RichO_II_3Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichO_II_3Column), value, Me.dt750_088.RichO_II_3Column.ColumnName)
            End Set
        End Property
        
        Public Property RichL() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichLColumn), Me.dt750_088.RichLColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichLColumn), value, Me.dt750_088.RichLColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichM() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichMColumn), Me.dt750_088.RichMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichMColumn), value, Me.dt750_088.RichMColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichN() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichNColumn), Me.dt750_088.RichNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichNColumn), value, Me.dt750_088.RichNColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichS() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichSColumn), Me.dt750_088.RichSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichSColumn), value, Me.dt750_088.RichSColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichPColumn), Me.dt750_088.RichPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichPColumn), value, Me.dt750_088.RichPColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichQ() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichQColumn), Me.dt750_088.RichQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichQColumn), value, Me.dt750_088.RichQColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichT() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichTColumn), Me.dt750_088.RichTColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichTColumn), value, Me.dt750_088.RichTColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichU() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichUColumn), Me.dt750_088.RichUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichUColumn), value, Me.dt750_088.RichUColumn.ColumnName)
            End Set
        End Property
        
        Public Property RichV() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_088.RichVColumn), Me.dt750_088.RichVColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_088.RichVColumn), value, Me.dt750_088.RichVColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
