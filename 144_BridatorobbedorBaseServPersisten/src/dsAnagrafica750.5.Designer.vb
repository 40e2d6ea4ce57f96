Option Strict Off
Option Explicit On

Imports System
Imports System.Data


Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_088 As _750_088DataTable

        Public Property Forzatura() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_088.ForzaturaColumn), dt750_088.ForzaturaColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)

                If ("0|1".Contains(Value.ToString()) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Forzatura della tabella 750_088", Value.ToString()))
                Else
                    MyBase.SetField(Me(dt750_088.ForzaturaColumn), Value, dt750_088.ForzaturaColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property CompIva() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.CompIvaColumn), dt750_088.CompIvaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.CompIvaColumn), Value, dt750_088.CompIvaColumn.ColumnName)
            End Set
        End Property
        Public Property CompVO() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.CompVOColumn), dt750_088.CompVOColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.CompVOColumn), Value, dt750_088.CompVOColumn.ColumnName)
            End Set
        End Property
        Public Property CompRedd() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.CompReddColumn), dt750_088.CompReddColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.CompReddColumn), Value, dt750_088.CompReddColumn.ColumnName)
            End Set
        End Property
        Public Property CalcISA() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_088.CalcISAColumn), dt750_088.CalcISAColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(dt750_088.CalcISAColumn), Value, dt750_088.CalcISAColumn.ColumnName)
            End Set
        End Property
        Public Property ISA() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.ISAColumn), dt750_088.ISAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.ISAColumn), Value, dt750_088.ISAColumn.ColumnName)
            End Set
        End Property
        Public Property RettPrimaPres() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RettPrimaPresColumn), dt750_088.RettPrimaPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RettPrimaPresColumn), Value, dt750_088.RettPrimaPresColumn.ColumnName)
            End Set
        End Property
        Public Property DatPresDich() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.DatPresDichColumn), dt750_088.DatPresDichColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.DatPresDichColumn), Value, dt750_088.DatPresDichColumn.ColumnName)
            End Set
        End Property
        Public Property RettPrimaPresIRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RettPrimaPresIRAPColumn), dt750_088.RettPrimaPresIRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RettPrimaPresIRAPColumn), Value, dt750_088.RettPrimaPresIRAPColumn.ColumnName)
            End Set
        End Property
        Public Property DatPresDich_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.DatPresDich_IRAPColumn), dt750_088.DatPresDich_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.DatPresDich_IRAPColumn), Value, dt750_088.DatPresDich_IRAPColumn.ColumnName)
            End Set
        End Property
        Public Property BarISARH() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.BarISARHColumn), dt750_088.BarISARHColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.BarISARHColumn), Value, dt750_088.BarISARHColumn.ColumnName)
            End Set
        End Property
        Public Property IntErroriCont() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.IntErroriContColumn), dt750_088.IntErroriContColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.IntErroriContColumn), Value, dt750_088.IntErroriContColumn.ColumnName)
            End Set
        End Property
        Public Property IntErroriContIRAP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.IntErroriContIRAPColumn), dt750_088.IntErroriContIRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.IntErroriContIRAPColumn), Value, dt750_088.IntErroriContIRAPColumn.ColumnName)
            End Set
        End Property
        Public Property RichAC() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichACColumn), dt750_088.RichACColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichACColumn), Value, dt750_088.RichACColumn.ColumnName)
            End Set
        End Property
        Public Property RichFC() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichFCColumn), dt750_088.RichFCColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichFCColumn), Value, dt750_088.RichFCColumn.ColumnName)
            End Set
        End Property
        Public Property RichOP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichOPColumn), dt750_088.RichOPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichOPColumn), Value, dt750_088.RichOPColumn.ColumnName)
            End Set
        End Property
        Public Property RichA() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichAColumn), dt750_088.RichAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichAColumn), Value, dt750_088.RichAColumn.ColumnName)
            End Set
        End Property
        Public Property RichB() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichBColumn), dt750_088.RichBColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichBColumn), Value, dt750_088.RichBColumn.ColumnName)
            End Set
        End Property
        Public Property RichD() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichDColumn), dt750_088.RichDColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichDColumn), Value, dt750_088.RichDColumn.ColumnName)
            End Set
        End Property
        Public Property RichE() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichEColumn), dt750_088.RichEColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichEColumn), Value, dt750_088.RichEColumn.ColumnName)
            End Set
        End Property
        Public Property RichF() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichFColumn), dt750_088.RichFColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichFColumn), Value, dt750_088.RichFColumn.ColumnName)
            End Set
        End Property
        Public Property RichG() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichGColumn), dt750_088.RichGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichGColumn), Value, dt750_088.RichGColumn.ColumnName)
            End Set
        End Property
        Public Property RichTR() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichTRColumn), dt750_088.RichTRColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichTRColumn), Value, dt750_088.RichTRColumn.ColumnName)
            End Set
        End Property
        Public Property RichH() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichHColumn), dt750_088.RichHColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichHColumn), Value, dt750_088.RichHColumn.ColumnName)
            End Set
        End Property
        Public Property RichIrap() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichIrapColumn), dt750_088.RichIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichIrapColumn), Value, dt750_088.RichIrapColumn.ColumnName)
            End Set
        End Property
        Public Property RichJ() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichJColumn), dt750_088.RichJColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichJColumn), Value, dt750_088.RichJColumn.ColumnName)
            End Set
        End Property
        Public Property RichO_I() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichO_IColumn), dt750_088.RichO_IColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichO_IColumn), Value, dt750_088.RichO_IColumn.ColumnName)
            End Set
        End Property
        Public Property RichO_II() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichO_IIColumn), dt750_088.RichO_IIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichO_IIColumn), Value, dt750_088.RichO_IIColumn.ColumnName)
            End Set
        End Property
        Public Property RichO_II_2() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichO_II_2Column), dt750_088.RichO_II_2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichO_II_2Column), Value, dt750_088.RichO_II_2Column.ColumnName)
            End Set
        End Property
        Public Property RichO_II_3() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichO_II_3Column), dt750_088.RichO_II_3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichO_II_3Column), Value, dt750_088.RichO_II_3Column.ColumnName)
            End Set
        End Property
        Public Property RichL() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichLColumn), dt750_088.RichLColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichLColumn), Value, dt750_088.RichLColumn.ColumnName)
            End Set
        End Property
        Public Property RichM() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichMColumn), dt750_088.RichMColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichMColumn), Value, dt750_088.RichMColumn.ColumnName)
            End Set
        End Property
        Public Property RichN() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichNColumn), dt750_088.RichNColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichNColumn), Value, dt750_088.RichNColumn.ColumnName)
            End Set
        End Property
        Public Property RichS() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichSColumn), dt750_088.RichSColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichSColumn), Value, dt750_088.RichSColumn.ColumnName)
            End Set
        End Property
        Public Property RichP() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichPColumn), dt750_088.RichPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichPColumn), Value, dt750_088.RichPColumn.ColumnName)
            End Set
        End Property
        Public Property RichQ() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichQColumn), dt750_088.RichQColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichQColumn), Value, dt750_088.RichQColumn.ColumnName)
            End Set
        End Property
        Public Property RichT() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_088.RichTColumn), dt750_088.RichTColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_088.RichTColumn), Value, dt750_088.RichTColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
