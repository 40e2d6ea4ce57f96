Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property Comp_N23() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N23Column), Me.dtBIL_088.Comp_N23Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N23Column), value, Me.dtBIL_088.Comp_N23Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N24() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N24Column), Me.dtBIL_088.Comp_N24Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N24Column), value, Me.dtBIL_088.Comp_N24Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N25() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N25Column), Me.dtBIL_088.Comp_N25Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N25Column), value, Me.dtBIL_088.Comp_N25Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N26() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N26Column), Me.dtBIL_088.Comp_N26Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N26Column), value, Me.dtBIL_088.Comp_N26Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N65() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N65Column), Me.dtBIL_088.Comp_N65Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N65Column), value, Me.dtBIL_088.Comp_N65Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N92() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N92Column), Me.dtBIL_088.Comp_N92Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N92Column), value, Me.dtBIL_088.Comp_N92Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N27() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N27Column), Me.dtBIL_088.Comp_N27Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N27Column), value, Me.dtBIL_088.Comp_N27Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N90() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N90Column), Me.dtBIL_088.Comp_N90Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N90Column), value, Me.dtBIL_088.Comp_N90Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N28() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N28Column), Me.dtBIL_088.Comp_N28Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N28Column), value, Me.dtBIL_088.Comp_N28Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N30() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N30Column), Me.dtBIL_088.Comp_N30Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N30Column), value, Me.dtBIL_088.Comp_N30Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N31() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N31Column), Me.dtBIL_088.Comp_N31Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N31Column), value, Me.dtBIL_088.Comp_N31Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N32() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N32Column), Me.dtBIL_088.Comp_N32Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N32Column), value, Me.dtBIL_088.Comp_N32Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N33() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N33Column), Me.dtBIL_088.Comp_N33Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N33Column), value, Me.dtBIL_088.Comp_N33Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N34() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N34Column), Me.dtBIL_088.Comp_N34Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N34Column), value, Me.dtBIL_088.Comp_N34Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N35() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N35Column), Me.dtBIL_088.Comp_N35Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N35Column), value, Me.dtBIL_088.Comp_N35Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N69() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N69Column), Me.dtBIL_088.Comp_N69Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N69Column), value, Me.dtBIL_088.Comp_N69Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N36() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N36Column), Me.dtBIL_088.Comp_N36Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N36Column), value, Me.dtBIL_088.Comp_N36Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N37() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N37Column), Me.dtBIL_088.Comp_N37Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N37Column), value, Me.dtBIL_088.Comp_N37Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N38() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N38Column), Me.dtBIL_088.Comp_N38Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N38Column), value, Me.dtBIL_088.Comp_N38Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N39() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N39Column), Me.dtBIL_088.Comp_N39Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N39Column), value, Me.dtBIL_088.Comp_N39Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N40() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N40Column), Me.dtBIL_088.Comp_N40Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N40Column), value, Me.dtBIL_088.Comp_N40Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N41() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N41Column), Me.dtBIL_088.Comp_N41Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N41Column), value, Me.dtBIL_088.Comp_N41Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N42() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N42Column), Me.dtBIL_088.Comp_N42Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N42Column), value, Me.dtBIL_088.Comp_N42Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N43() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N43Column), Me.dtBIL_088.Comp_N43Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N43Column), value, Me.dtBIL_088.Comp_N43Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N44() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N44Column), Me.dtBIL_088.Comp_N44Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N44Column), value, Me.dtBIL_088.Comp_N44Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N45() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N45Column), Me.dtBIL_088.Comp_N45Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N45Column), value, Me.dtBIL_088.Comp_N45Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N46() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N46Column), Me.dtBIL_088.Comp_N46Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N46Column), value, Me.dtBIL_088.Comp_N46Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N47() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N47Column), Me.dtBIL_088.Comp_N47Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N47Column), value, Me.dtBIL_088.Comp_N47Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N50() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N50Column), Me.dtBIL_088.Comp_N50Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N50Column), value, Me.dtBIL_088.Comp_N50Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N51() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N51Column), Me.dtBIL_088.Comp_N51Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N51Column), value, Me.dtBIL_088.Comp_N51Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N52() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N52Column), Me.dtBIL_088.Comp_N52Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N52Column), value, Me.dtBIL_088.Comp_N52Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N53() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N53Column), Me.dtBIL_088.Comp_N53Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N53Column), value, Me.dtBIL_088.Comp_N53Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N54() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N54Column), Me.dtBIL_088.Comp_N54Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N54Column), value, Me.dtBIL_088.Comp_N54Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N55() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N55Column), Me.dtBIL_088.Comp_N55Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N55Column), value, Me.dtBIL_088.Comp_N55Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N57() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N57Column), Me.dtBIL_088.Comp_N57Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N57Column), value, Me.dtBIL_088.Comp_N57Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N58() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N58Column), Me.dtBIL_088.Comp_N58Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N58Column), value, Me.dtBIL_088.Comp_N58Column.ColumnName)
            End Set
        End Property

    End Class

End Class
