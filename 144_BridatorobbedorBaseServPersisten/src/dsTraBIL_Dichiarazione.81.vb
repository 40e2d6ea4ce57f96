Option Strict Off
Option Explicit On

Imports System
Imports System.Data


Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase


    Partial Public Class _BIL_006Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each field is a pair of members with the same name: a read/write property and a
        ''' read-only overload taking bolNegative. VB picks between them by argument count, so
        ''' PrivilegiD12 and PrivilegiD12(True) read the same column. Renaming only one of the pair
        ''' splits them into unrelated members.
        ''' </summary>
        Public Property PrivilegiD12 As Long
            Get
                ' The plain getter always passes False as the last argument, so it reads exactly
                ' as PrivilegiD12(False) does. Callers that need the other handling must use the
                ' overload.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PrivilegiD12Column), dtBIL_006.PrivilegiD12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The column name handed to SetField comes from the same column object as the
                ' cell, so the two cannot disagree. There is no setter taking bolNegative; the
                ' flag affects reads only.
                MyBase.SetField(MyBase.Item(dtBIL_006.PrivilegiD12Column), value, dtBIL_006.PrivilegiD12Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only because this overload exists only to forward bolNegative to GetFieldlong.
        ''' Writes still go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property PrivilegiD12(ByVal bolNegative As Boolean) As Long
            Get
                ' Same call as the plain getter except that bolNegative is forwarded instead of
                ' False. A change to one should be mirrored in the other, or the two reads of the
                ' column drift apart.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PrivilegiD12Column), dtBIL_006.PrivilegiD12Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' TotGara and NoGara are stored columns, not sums. Nothing in this row computes them from
        ''' Ipoteche, Pegni or Privilegi, so whoever sets the component amounts must also set these
        ''' if they are meant to agree.
        ''' </summary>
        Public Property TotGaraD12 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotGaraD12Column), dtBIL_006.TotGaraD12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Amounts are whole Long values. A caller compiled with Option Strict Off that
                ' assigns a Double gets it rounded to even: 2.5 becomes 2 and 3.5 becomes 4. A
                ' value outside the Long range throws OverflowException at the conversion, before
                ' SetField is reached.
                MyBase.SetField(MyBase.Item(dtBIL_006.TotGaraD12Column), value, dtBIL_006.TotGaraD12Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotGaraD12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotGaraD12Column), dtBIL_006.TotGaraD12Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property NoGaraD12 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.NoGaraD12Column), dtBIL_006.NoGaraD12Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.NoGaraD12Column), value, dtBIL_006.NoGaraD12Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property NoGaraD12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.NoGaraD12Column), dtBIL_006.NoGaraD12Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' D13, D14 and D each carry Ipoteche, Pegni, Privilegi, TotGara and NoGara. D12 here has
        ''' only Privilegi, TotGara and NoGara, so code that walks the groups by name cannot assume
        ''' every combination exists.
        ''' </summary>
        Public Property IpotecheD13 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.IpotecheD13Column), dtBIL_006.IpotecheD13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.IpotecheD13Column), value, dtBIL_006.IpotecheD13Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IpotecheD13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.IpotecheD13Column), dtBIL_006.IpotecheD13Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PegniD13 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PegniD13Column), dtBIL_006.PegniD13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.PegniD13Column), value, dtBIL_006.PegniD13Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PegniD13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PegniD13Column), dtBIL_006.PegniD13Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PrivilegiD13 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PrivilegiD13Column), dtBIL_006.PrivilegiD13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.PrivilegiD13Column), value, dtBIL_006.PrivilegiD13Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PrivilegiD13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PrivilegiD13Column), dtBIL_006.PrivilegiD13Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotGaraD13 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotGaraD13Column), dtBIL_006.TotGaraD13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.TotGaraD13Column), value, dtBIL_006.TotGaraD13Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotGaraD13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotGaraD13Column), dtBIL_006.TotGaraD13Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property NoGaraD13 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.NoGaraD13Column), dtBIL_006.NoGaraD13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.NoGaraD13Column), value, dtBIL_006.NoGaraD13Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property NoGaraD13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.NoGaraD13Column), dtBIL_006.NoGaraD13Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property IpotecheD14 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.IpotecheD14Column), dtBIL_006.IpotecheD14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.IpotecheD14Column), value, dtBIL_006.IpotecheD14Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IpotecheD14(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.IpotecheD14Column), dtBIL_006.IpotecheD14Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PegniD14 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PegniD14Column), dtBIL_006.PegniD14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.PegniD14Column), value, dtBIL_006.PegniD14Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PegniD14(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PegniD14Column), dtBIL_006.PegniD14Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PrivilegiD14 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PrivilegiD14Column), dtBIL_006.PrivilegiD14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.PrivilegiD14Column), value, dtBIL_006.PrivilegiD14Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PrivilegiD14(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PrivilegiD14Column), dtBIL_006.PrivilegiD14Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotGaraD14 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotGaraD14Column), dtBIL_006.TotGaraD14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.TotGaraD14Column), value, dtBIL_006.TotGaraD14Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotGaraD14(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotGaraD14Column), dtBIL_006.TotGaraD14Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property NoGaraD14 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.NoGaraD14Column), dtBIL_006.NoGaraD14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.NoGaraD14Column), value, dtBIL_006.NoGaraD14Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property NoGaraD14(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.NoGaraD14Column), dtBIL_006.NoGaraD14Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The unsuffixed D group has bridator own columns and is not derived here from D12, D13 or D14.
        ''' Setting the suffixed amounts leaves these values unchanged.
        ''' </summary>
        Public Property IpotecheD As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.IpotecheDColumn), dtBIL_006.IpotecheDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.IpotecheDColumn), value, dtBIL_006.IpotecheDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IpotecheD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.IpotecheDColumn), dtBIL_006.IpotecheDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PegniD As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PegniDColumn), dtBIL_006.PegniDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.PegniDColumn), value, dtBIL_006.PegniDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PegniD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PegniDColumn), dtBIL_006.PegniDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PrivilegiD As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PrivilegiDColumn), dtBIL_006.PrivilegiDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.PrivilegiDColumn), value, dtBIL_006.PrivilegiDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PrivilegiD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PrivilegiDColumn), dtBIL_006.PrivilegiDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotGaraD As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotGaraDColumn), dtBIL_006.TotGaraDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.TotGaraDColumn), value, dtBIL_006.TotGaraDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotGaraD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotGaraDColumn), dtBIL_006.TotGaraDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property NoGaraD As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.NoGaraDColumn), dtBIL_006.NoGaraDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.NoGaraDColumn), value, dtBIL_006.NoGaraDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property NoGaraD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.NoGaraDColumn), dtBIL_006.NoGaraDColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' DAbb stops at TotGara: no NoGaraDAbb member exists on this row, unlike the other
        ''' complete groups.
        ''' </summary>
        Public Property IpotecheDAbb As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.IpotecheDAbbColumn), dtBIL_006.IpotecheDAbbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.IpotecheDAbbColumn), value, dtBIL_006.IpotecheDAbbColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IpotecheDAbb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.IpotecheDAbbColumn), dtBIL_006.IpotecheDAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PegniDAbb As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PegniDAbbColumn), dtBIL_006.PegniDAbbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.PegniDAbbColumn), value, dtBIL_006.PegniDAbbColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PegniDAbb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PegniDAbbColumn), dtBIL_006.PegniDAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PrivilegiDAbb As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PrivilegiDAbbColumn), dtBIL_006.PrivilegiDAbbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.PrivilegiDAbbColumn), value, dtBIL_006.PrivilegiDAbbColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PrivilegiDAbb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PrivilegiDAbbColumn), dtBIL_006.PrivilegiDAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotGaraDAbb As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotGaraDAbbColumn), dtBIL_006.TotGaraDAbbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.TotGaraDAbbColumn), value, dtBIL_006.TotGaraDAbbColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotGaraDAbb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotGaraDAbbColumn), dtBIL_006.TotGaraDAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
