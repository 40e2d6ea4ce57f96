Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property TotDettD(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.TotDettDColumn), Me.dtBIL_005.TotDettDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_TotDettD() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.Q_TotDettDColumn), Me.dtBIL_005.Q_TotDettDColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.Q_TotDettDColumn), value, Me.dtBIL_005.Q_TotDettDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_TotDettD(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.Q_TotDettDColumn), Me.dtBIL_005.Q_TotDettDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CommentoD() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.CommentoDColumn), Me.dtBIL_005.CommentoDColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.CommentoDColumn), value, Me.dtBIL_005.CommentoDColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroOneri() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.IntroOneriColumn), Me.dtBIL_005.IntroOneriColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.IntroOneriColumn), value, Me.dtBIL_005.IntroOneriColumn.ColumnName)
            End Set
        End Property
        
        Public Property BI1Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI1OneriColumn), Me.dtBIL_005.BI1OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BI1OneriColumn), value, Me.dtBIL_005.BI1OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI1OneriColumn), Me.dtBIL_005.BI1OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI2OneriColumn), Me.dtBIL_005.BI2OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BI2OneriColumn), value, Me.dtBIL_005.BI2OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI2OneriColumn), Me.dtBIL_005.BI2OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI3Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI3OneriColumn), Me.dtBIL_005.BI3OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BI3OneriColumn), value, Me.dtBIL_005.BI3OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI3Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI3OneriColumn), Me.dtBIL_005.BI3OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI4Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI4OneriColumn), Me.dtBIL_005.BI4OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BI4OneriColumn), value, Me.dtBIL_005.BI4OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI4Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI4OneriColumn), Me.dtBIL_005.BI4OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI5Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI5OneriColumn), Me.dtBIL_005.BI5OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BI5OneriColumn), value, Me.dtBIL_005.BI5OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI5Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI5OneriColumn), Me.dtBIL_005.BI5OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIAltre() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIAltreColumn), Me.dtBIL_005.BIAltreColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BIAltreColumn), value, Me.dtBIL_005.BIAltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIAltre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIAltreColumn), Me.dtBIL_005.BIAltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII1Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII1OneriColumn), Me.dtBIL_005.BII1OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BII1OneriColumn), value, Me.dtBIL_005.BII1OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII1Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII1OneriColumn), Me.dtBIL_005.BII1OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII2Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII2OneriColumn), Me.dtBIL_005.BII2OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BII2OneriColumn), value, Me.dtBIL_005.BII2OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII2Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII2OneriColumn), Me.dtBIL_005.BII2OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII3Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3OneriColumn), Me.dtBIL_005.BII3OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BII3OneriColumn), value, Me.dtBIL_005.BII3OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII3Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3OneriColumn), Me.dtBIL_005.BII3OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4OneriColumn), Me.dtBIL_005.BII4OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BII4OneriColumn), value, Me.dtBIL_005.BII4OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4OneriColumn), Me.dtBIL_005.BII4OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5OneriColumn), Me.dtBIL_005.BII5OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BII5OneriColumn), value, Me.dtBIL_005.BII5OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5OneriColumn), Me.dtBIL_005.BII5OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProdottiOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.ProdottiOneriColumn), Me.dtBIL_005.ProdottiOneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.ProdottiOneriColumn), value, Me.dtBIL_005.ProdottiOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProdottiOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.ProdottiOneriColumn), Me.dtBIL_005.ProdottiOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property LavoriOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.LavoriOneriColumn), Me.dtBIL_005.LavoriOneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.LavoriOneriColumn), value, Me.dtBIL_005.LavoriOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property LavoriOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.LavoriOneriColumn), Me.dtBIL_005.LavoriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProdFinitiOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.ProdFinitiOneriColumn), Me.dtBIL_005.ProdFinitiOneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.ProdFinitiOneriColumn), value, Me.dtBIL_005.ProdFinitiOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProdFinitiOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.ProdFinitiOneriColumn), Me.dtBIL_005.ProdFinitiOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AccontiOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.AccontiOneriColumn), Me.dtBIL_005.AccontiOneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.AccontiOneriColumn), value, Me.dtBIL_005.AccontiOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccontiOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.AccontiOneriColumn), Me.dtBIL_005.AccontiOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotaleOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.TotaleOneriColumn), Me.dtBIL_005.TotaleOneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.TotaleOneriColumn), value, Me.dtBIL_005.TotaleOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotaleOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.TotaleOneriColumn), Me.dtBIL_005.TotaleOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIOneriAbb() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIOneriAbbColumn), Me.dtBIL_005.BIOneriAbbColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BIOneriAbbColumn), value, Me.dtBIL_005.BIOneriAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIOneriAbb(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIOneriAbbColumn), Me.dtBIL_005.BIOneriAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIIOneriAbb() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIIOneriAbbColumn), Me.dtBIL_005.BIIOneriAbbColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BIIOneriAbbColumn), value, Me.dtBIL_005.BIIOneriAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIIOneriAbb(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIIOneriAbbColumn), Me.dtBIL_005.BIIOneriAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RimOneriAbb() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.RimOneriAbbColumn), Me.dtBIL_005.RimOneriAbbColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.RimOneriAbbColumn), value, Me.dtBIL_005.RimOneriAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RimOneriAbb(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.RimOneriAbbColumn), Me.dtBIL_005.RimOneriAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CommentoOneri() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.CommentoOneriColumn), Me.dtBIL_005.CommentoOneriColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.CommentoOneriColumn), value, Me.dtBIL_005.CommentoOneriColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
