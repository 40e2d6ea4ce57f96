Option Strict Off
Option Explicit On

Partial Public Class ds750_040
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property NumGGItaVarAum1() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGItaVarAum1Column), Me.dt750_040.NumGGItaVarAum1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGItaVarAum1Column), value, Me.dt750_040.NumGGItaVarAum1Column.ColumnName)
            End Set
        End Property

        Public Property NumGGItaVarAum2() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGItaVarAum2Column), Me.dt750_040.NumGGItaVarAum2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGItaVarAum2Column), value, Me.dt750_040.NumGGItaVarAum2Column.ColumnName)
            End Set
        End Property

        Public Property NumGGItaVarAum3() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGItaVarAum3Column), Me.dt750_040.NumGGItaVarAum3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGItaVarAum3Column), value, Me.dt750_040.NumGGItaVarAum3Column.ColumnName)
            End Set
        End Property

        Public Property NumGGEstVarAum1() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGEstVarAum1Column), Me.dt750_040.NumGGEstVarAum1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGEstVarAum1Column), value, Me.dt750_040.NumGGEstVarAum1Column.ColumnName)
            End Set
        End Property

        Public Property NumGGEstVarAum2() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGEstVarAum2Column), Me.dt750_040.NumGGEstVarAum2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGEstVarAum2Column), value, Me.dt750_040.NumGGEstVarAum2Column.ColumnName)
            End Set
        End Property

        Public Property NumGGEstVarAum3() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGEstVarAum3Column), Me.dt750_040.NumGGEstVarAum3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGEstVarAum3Column), value, Me.dt750_040.NumGGEstVarAum3Column.ColumnName)
            End Set
        End Property

        Public Property SpeTrasCorrVarAum1() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum1Column), Me.dt750_040.SpeTrasCorrVarAum1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum1Column), value, Me.dt750_040.SpeTrasCorrVarAum1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum1Column), Me.dt750_040.SpeTrasCorrVarAum1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SpeTrasCorrVarAum2() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum2Column), Me.dt750_040.SpeTrasCorrVarAum2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum2Column), value, Me.dt750_040.SpeTrasCorrVarAum2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum2Column), Me.dt750_040.SpeTrasCorrVarAum2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SpeTrasCorrVarAum3() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum3Column), Me.dt750_040.SpeTrasCorrVarAum3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum3Column), value, Me.dt750_040.SpeTrasCorrVarAum3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum3Column), Me.dt750_040.SpeTrasCorrVarAum3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCostiTrasVarAum1() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum1Column), Me.dt750_040.TotCostiTrasVarAum1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum1Column), value, Me.dt750_040.TotCostiTrasVarAum1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCostiTrasVarAum1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum1Column), Me.dt750_040.TotCostiTrasVarAum1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCostiTrasVarAum2() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum2Column), Me.dt750_040.TotCostiTrasVarAum2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum2Column), value, Me.dt750_040.TotCostiTrasVarAum2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCostiTrasVarAum2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum2Column), Me.dt750_040.TotCostiTrasVarAum2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCostiTrasVarAum3() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum3Column), Me.dt750_040.TotCostiTrasVarAum3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum3Column), value, Me.dt750_040.TotCostiTrasVarAum3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCostiTrasVarAum3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum3Column), Me.dt750_040.TotCostiTrasVarAum3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedTrasferteVarAum1() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum1Column), Me.dt750_040.DedTrasferteVarAum1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.DedTrasferteVarAum1Column), value, Me.dt750_040.DedTrasferteVarAum1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedTrasferteVarAum1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum1Column), Me.dt750_040.DedTrasferteVarAum1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedTrasferteVarAum2() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum2Column), Me.dt750_040.DedTrasferteVarAum2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.DedTrasferteVarAum2Column), value, Me.dt750_040.DedTrasferteVarAum2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedTrasferteVarAum2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum2Column), Me.dt750_040.DedTrasferteVarAum2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedTrasferteVarAum3() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum3Column), Me.dt750_040.DedTrasferteVarAum3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.DedTrasferteVarAum3Column), value, Me.dt750_040.DedTrasferteVarAum3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedTrasferteVarAum3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum3Column), Me.dt750_040.DedTrasferteVarAum3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Ded99AumAutot() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Ded99AumAutotColumn), Me.dt750_040.Ded99AumAutotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Ded99AumAutotColumn), value, Me.dt750_040.Ded99AumAutotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Ded99AumAutot(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Ded99AumAutotColumn), Me.dt750_040.Ded99AumAutotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Ded99AumDiv() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Ded99AumDivColumn), Me.dt750_040.Ded99AumDivColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Ded99AumDivColumn), value, Me.dt750_040.Ded99AumDivColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Ded99AumDiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Ded99AumDivColumn), Me.dt750_040.Ded99AumDivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Cod1AltVarAum() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_040.Cod1AltVarAumColumn), Me.dt750_040.Cod1AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Cod1AltVarAumColumn), value, Me.dt750_040.Cod1AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public Property Imp1AltVarAum() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Imp1AltVarAumColumn), Me.dt750_040.Imp1AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Imp1AltVarAumColumn), value, Me.dt750_040.Imp1AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Imp1AltVarAum(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Imp1AltVarAumColumn), Me.dt750_040.Imp1AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Cod2AltVarAum() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_040.Cod2AltVarAumColumn), Me.dt750_040.Cod2AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Cod2AltVarAumColumn), value, Me.dt750_040.Cod2AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public Property AltVarAumISA() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.AltVarAumISAColumn), Me.dt750_040.AltVarAumISAColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.AltVarAumISAColumn), value, Me.dt750_040.AltVarAumISAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltVarAumISA(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.AltVarAumISAColumn), Me.dt750_040.AltVarAumISAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Cod3AltVarAum() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_040.Cod3AltVarAumColumn), Me.dt750_040.Cod3AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Cod3AltVarAumColumn), value, Me.dt750_040.Cod3AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public Property AltVarAumAdStudi() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.AltVarAumAdStudiColumn), Me.dt750_040.AltVarAumAdStudiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.AltVarAumAdStudiColumn), value, Me.dt750_040.AltVarAumAdStudiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltVarAumAdStudi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.AltVarAumAdStudiColumn), Me.dt750_040.AltVarAumAdStudiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Cod4AltVarAum() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_040.Cod4AltVarAumColumn), Me.dt750_040.Cod4AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Cod4AltVarAumColumn), value, Me.dt750_040.Cod4AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public Property Imp4AltVarAum() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Imp4AltVarAumColumn), Me.dt750_040.Imp4AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Imp4AltVarAumColumn), value, Me.dt750_040.Imp4AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Imp4AltVarAum(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Imp4AltVarAumColumn), Me.dt750_040.Imp4AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
