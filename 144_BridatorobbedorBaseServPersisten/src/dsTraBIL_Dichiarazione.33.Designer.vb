Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_088Row
        Inherits DataRowBase

        Public Property Erro_N08() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N08Column), dtBIL_088.Erro_N08Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N08Column), Value, dtBIL_088.Erro_N08Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N09() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N09Column), dtBIL_088.Erro_N09Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N09Column), Value, dtBIL_088.Erro_N09Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N10() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N10Column), dtBIL_088.Erro_N10Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N10Column), Value, dtBIL_088.Erro_N10Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N11() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N11Column), dtBIL_088.Erro_N11Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N11Column), Value, dtBIL_088.Erro_N11Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N12() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N12Column), dtBIL_088.Erro_N12Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N12Column), Value, dtBIL_088.Erro_N12Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N13() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N13Column), dtBIL_088.Erro_N13Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N13Column), Value, dtBIL_088.Erro_N13Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N14() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N14Column), dtBIL_088.Erro_N14Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N14Column), Value, dtBIL_088.Erro_N14Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N15() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N15Column), dtBIL_088.Erro_N15Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N15Column), Value, dtBIL_088.Erro_N15Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N16() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N16Column), dtBIL_088.Erro_N16Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N16Column), Value, dtBIL_088.Erro_N16Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N17() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N17Column), dtBIL_088.Erro_N17Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N17Column), Value, dtBIL_088.Erro_N17Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N18() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N18Column), dtBIL_088.Erro_N18Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N18Column), Value, dtBIL_088.Erro_N18Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N85() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N85Column), dtBIL_088.Erro_N85Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N85Column), Value, dtBIL_088.Erro_N85Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N19() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N19Column), dtBIL_088.Erro_N19Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N19Column), Value, dtBIL_088.Erro_N19Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N20() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N20Column), dtBIL_088.Erro_N20Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N20Column), Value, dtBIL_088.Erro_N20Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N21() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N21Column), dtBIL_088.Erro_N21Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N21Column), Value, dtBIL_088.Erro_N21Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N22() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N22Column), dtBIL_088.Erro_N22Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N22Column), Value, dtBIL_088.Erro_N22Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N23() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N23Column), dtBIL_088.Erro_N23Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N23Column), Value, dtBIL_088.Erro_N23Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N24() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N24Column), dtBIL_088.Erro_N24Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N24Column), Value, dtBIL_088.Erro_N24Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N25() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N25Column), dtBIL_088.Erro_N25Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N25Column), Value, dtBIL_088.Erro_N25Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N26() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N26Column), dtBIL_088.Erro_N26Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N26Column), Value, dtBIL_088.Erro_N26Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N65() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N65Column), dtBIL_088.Erro_N65Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N65Column), Value, dtBIL_088.Erro_N65Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N92() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N92Column), dtBIL_088.Erro_N92Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N92Column), Value, dtBIL_088.Erro_N92Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N27() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N27Column), dtBIL_088.Erro_N27Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N27Column), Value, dtBIL_088.Erro_N27Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N90() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N90Column), dtBIL_088.Erro_N90Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N90Column), Value, dtBIL_088.Erro_N90Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N28() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N28Column), dtBIL_088.Erro_N28Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N28Column), Value, dtBIL_088.Erro_N28Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N30() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N30Column), dtBIL_088.Erro_N30Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N30Column), Value, dtBIL_088.Erro_N30Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N31() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N31Column), dtBIL_088.Erro_N31Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N31Column), Value, dtBIL_088.Erro_N31Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N32() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N32Column), dtBIL_088.Erro_N32Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N32Column), Value, dtBIL_088.Erro_N32Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N33() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N33Column), dtBIL_088.Erro_N33Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N33Column), Value, dtBIL_088.Erro_N33Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N34() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N34Column), dtBIL_088.Erro_N34Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N34Column), Value, dtBIL_088.Erro_N34Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N35() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N35Column), dtBIL_088.Erro_N35Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N35Column), Value, dtBIL_088.Erro_N35Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N69() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N69Column), dtBIL_088.Erro_N69Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N69Column), Value, dtBIL_088.Erro_N69Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N36() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N36Column), dtBIL_088.Erro_N36Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N36Column), Value, dtBIL_088.Erro_N36Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N37() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N37Column), dtBIL_088.Erro_N37Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N37Column), Value, dtBIL_088.Erro_N37Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N38() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N38Column), dtBIL_088.Erro_N38Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N38Column), Value, dtBIL_088.Erro_N38Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N39() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N39Column), dtBIL_088.Erro_N39Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N39Column), Value, dtBIL_088.Erro_N39Column.ColumnName)
            End Set
        End Property

    End Class

End Class
