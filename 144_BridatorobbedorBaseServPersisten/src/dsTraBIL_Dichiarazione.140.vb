Option Strict Off
Option Explicit On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_301Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' First of eight properties for member 2, in the order CodFis, CodComRes, ComRes, PrRes,
        ''' CapRes, IndRes, Telefono, EMail. Members 3, 4 and 5 repeat the same eight in the same
        ''' order, and only the digit changes. Each property compiles only while _BIL_301DataTable
        ''' exposes the matching Column property, so a property and bridator column must be added,
        ''' renamed or removed together.
        ''' </summary>
        Public Property CodFisColleLiqui2() As String
            Get
                ' The cell is selected by the column object, and the same column's ColumnName is
                ' passed with it. Both must refer to the same column, or a value read from one
                ' cell would be handled under another column's name. Any conversion, and the
                ' handling of an empty cell, is left to GetFieldString; this getter adds no rule
                ' of bridator own.
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodFisColleLiqui2Column), dtBIL_301.CodFisColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The setter passes the cell's current value, the new value and the column name to
                ' SetField and writes nothing itself. Any check or change tracking on assignment
                ' therefore comes from SetField. As in the getter, both column references must be
                ' the same column.
                MyBase.SetField(MyBase.Item(dtBIL_301.CodFisColleLiqui2Column), Value, dtBIL_301.CodFisColleLiqui2Column.ColumnName)
            End Set
        End Property
        Public Property CodComResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodComResColleLiqui2Column), dtBIL_301.CodComResColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodComResColleLiqui2Column), Value, dtBIL_301.CodComResColleLiqui2Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is a separate column from CodComResColleLiqui2; setting one leaves the other
        ''' unchanged.
        ''' </summary>
        Public Property ComResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.ComResColleLiqui2Column), dtBIL_301.ComResColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.ComResColleLiqui2Column), Value, dtBIL_301.ComResColleLiqui2Column.ColumnName)
            End Set
        End Property
        Public Property PrResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.PrResColleLiqui2Column), dtBIL_301.PrResColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.PrResColleLiqui2Column), Value, dtBIL_301.PrResColleLiqui2Column.ColumnName)
            End Set
        End Property
        Public Property CapResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CapResColleLiqui2Column), dtBIL_301.CapResColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CapResColleLiqui2Column), Value, dtBIL_301.CapResColleLiqui2Column.ColumnName)
            End Set
        End Property
        Public Property IndResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.IndResColleLiqui2Column), dtBIL_301.IndResColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.IndResColleLiqui2Column), Value, dtBIL_301.IndResColleLiqui2Column.ColumnName)
            End Set
        End Property
        Public Property TelefonoColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.TelefonoColleLiqui2Column), dtBIL_301.TelefonoColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.TelefonoColleLiqui2Column), Value, dtBIL_301.TelefonoColleLiqui2Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Last field of member 2. When copying a block like this, change the digit in all four
        ''' column references of every property, two in the getter and two in the setter, and not
        ''' just in the property name. A missed digit still compiles and silently reads or writes
        ''' the wrong member's cell.
        ''' </summary>
        Public Property EMailColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.EMailColleLiqui2Column), dtBIL_301.EMailColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.EMailColleLiqui2Column), Value, dtBIL_301.EMailColleLiqui2Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Member 3 starts here with the same eight properties as member 2.
        ''' </summary>
        Public Property CodFisColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodFisColleLiqui3Column), dtBIL_301.CodFisColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodFisColleLiqui3Column), Value, dtBIL_301.CodFisColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property CodComResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodComResColleLiqui3Column), dtBIL_301.CodComResColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodComResColleLiqui3Column), Value, dtBIL_301.CodComResColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property ComResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.ComResColleLiqui3Column), dtBIL_301.ComResColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.ComResColleLiqui3Column), Value, dtBIL_301.ComResColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property PrResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.PrResColleLiqui3Column), dtBIL_301.PrResColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.PrResColleLiqui3Column), Value, dtBIL_301.PrResColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property CapResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CapResColleLiqui3Column), dtBIL_301.CapResColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CapResColleLiqui3Column), Value, dtBIL_301.CapResColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property IndResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.IndResColleLiqui3Column), dtBIL_301.IndResColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.IndResColleLiqui3Column), Value, dtBIL_301.IndResColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property TelefonoColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.TelefonoColleLiqui3Column), dtBIL_301.TelefonoColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.TelefonoColleLiqui3Column), Value, dtBIL_301.TelefonoColleLiqui3Column.ColumnName)
            End Set
        End Property
        Public Property EMailColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.EMailColleLiqui3Column), dtBIL_301.EMailColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.EMailColleLiqui3Column), Value, dtBIL_301.EMailColleLiqui3Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Member 4, same layout and the same pairing rule between the getter and setter
        ''' references.
        ''' </summary>
        Public Property CodFisColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodFisColleLiqui4Column), dtBIL_301.CodFisColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodFisColleLiqui4Column), Value, dtBIL_301.CodFisColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property CodComResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodComResColleLiqui4Column), dtBIL_301.CodComResColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodComResColleLiqui4Column), Value, dtBIL_301.CodComResColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property ComResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.ComResColleLiqui4Column), dtBIL_301.ComResColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.ComResColleLiqui4Column), Value, dtBIL_301.ComResColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property PrResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.PrResColleLiqui4Column), dtBIL_301.PrResColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.PrResColleLiqui4Column), Value, dtBIL_301.PrResColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property CapResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CapResColleLiqui4Column), dtBIL_301.CapResColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CapResColleLiqui4Column), Value, dtBIL_301.CapResColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property IndResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.IndResColleLiqui4Column), dtBIL_301.IndResColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.IndResColleLiqui4Column), Value, dtBIL_301.IndResColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property TelefonoColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.TelefonoColleLiqui4Column), dtBIL_301.TelefonoColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.TelefonoColleLiqui4Column), Value, dtBIL_301.TelefonoColleLiqui4Column.ColumnName)
            End Set
        End Property
        Public Property EMailColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.EMailColleLiqui4Column), dtBIL_301.EMailColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.EMailColleLiqui4Column), Value, dtBIL_301.EMailColleLiqui4Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Member 5, the last numbered member in this row.
        ''' </summary>
        Public Property CodFisColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodFisColleLiqui5Column), dtBIL_301.CodFisColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodFisColleLiqui5Column), Value, dtBIL_301.CodFisColleLiqui5Column.ColumnName)
            End Set
        End Property
        Public Property CodComResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodComResColleLiqui5Column), dtBIL_301.CodComResColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodComResColleLiqui5Column), Value, dtBIL_301.CodComResColleLiqui5Column.ColumnName)
            End Set
        End Property
        Public Property ComResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.ComResColleLiqui5Column), dtBIL_301.ComResColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.ComResColleLiqui5Column), Value, dtBIL_301.ComResColleLiqui5Column.ColumnName)
            End Set
        End Property
        Public Property PrResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.PrResColleLiqui5Column), dtBIL_301.PrResColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.PrResColleLiqui5Column), Value, dtBIL_301.PrResColleLiqui5Column.ColumnName)
            End Set
        End Property
        Public Property CapResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CapResColleLiqui5Column), dtBIL_301.CapResColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CapResColleLiqui5Column), Value, dtBIL_301.CapResColleLiqui5Column.ColumnName)
            End Set
        End Property
        Public Property IndResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.IndResColleLiqui5Column), dtBIL_301.IndResColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.IndResColleLiqui5Column), Value, dtBIL_301.IndResColleLiqui5Column.ColumnName)
            End Set
        End Property
        Public Property TelefonoColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.TelefonoColleLiqui5Column), dtBIL_301.TelefonoColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.TelefonoColleLiqui5Column), Value, dtBIL_301.TelefonoColleLiqui5Column.ColumnName)
            End Set
        End Property
        Public Property EMailColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.EMailColleLiqui5Column), dtBIL_301.EMailColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.EMailColleLiqui5Column), Value, dtBIL_301.EMailColleLiqui5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The president has only CodFisPres and CodComResPres here, with no digit suffix. Names
        ''' built from a digit, as for members 2 to 5, do not match these two.
        ''' </summary>
        Public Property CodFisPres() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodFisPresColumn), dtBIL_301.CodFisPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodFisPresColumn), Value, dtBIL_301.CodFisPresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Last property of the row; bridator getter and setter both use CodComResPresColumn, as the
        ''' pairing rule requires.
        ''' </summary>
        Public Property CodComResPres() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_301.CodComResPresColumn), dtBIL_301.CodComResPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dtBIL_301.CodComResPresColumn), Value, dtBIL_301.CodComResPresColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
