Option Strict Off
Option Explicit On

Imports System
Imports Microsoft.VisualBasic
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase



    Partial Public Class _BIL_001Row
        Inherits DataRowBase


        ''' <summary>
        ''' Every accessor here follows one pattern: the field is read through the row indexer
        ''' and handed to a base helper together with the column name. The column object and the
        ''' name passed with it must come from the same column in both Get and Set. Otherwise
        ''' the property would read one field and write another, or pass a name that does not
        ''' match the value.
        ''' </summary>
        Public Property ProfProFis() As String
            Get
                ' The row indexer reads the current version of the field. On a row that has
                ' been deleted it raises DeletedRowInaccessibleException. Each setter reads
                ' through the indexer too, so this holds for both Get and Set.
                Return GetFieldString(Me(dtBIL_001.ProfProFisColumn), dtBIL_001.ProfProFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Me(column) is evaluated before SetField is entered, so the helper receives
                ' the value held at that moment alongside the new one.
                SetField(Of String)(Me(dtBIL_001.ProfProFisColumn), value, dtBIL_001.ProfProFisColumn.ColumnName)
            End Set
        End Property

        Public Property ProfIndFis() As String
            Get
                Return GetFieldString(Me(dtBIL_001.ProfIndFisColumn), dtBIL_001.ProfIndFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.ProfIndFisColumn), value, dtBIL_001.ProfIndFisColumn.ColumnName)
            End Set
        End Property

        Public Property ProfCapFis() As String
            Get
                Return GetFieldString(Me(dtBIL_001.ProfCapFisColumn), dtBIL_001.ProfCapFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.ProfCapFisColumn), value, dtBIL_001.ProfCapFisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ProfPreTel, ProfNumTel and ProfTelefono below are three separate columns. Nothing
        ''' here combines or splits them, and setting one leaves the others unchanged.
        ''' </summary>
        Public Property ProfPreTel() As String
            Get
                Return GetFieldString(Me(dtBIL_001.ProfPreTelColumn), dtBIL_001.ProfPreTelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.ProfPreTelColumn), value, dtBIL_001.ProfPreTelColumn.ColumnName)
            End Set
        End Property

        Public Property ProfNumTel() As String
            Get
                Return GetFieldString(Me(dtBIL_001.ProfNumTelColumn), dtBIL_001.ProfNumTelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.ProfNumTelColumn), value, dtBIL_001.ProfNumTelColumn.ColumnName)
            End Set
        End Property

        Public Property ProfEMail() As String
            Get
                Return GetFieldString(Me(dtBIL_001.ProfEMailColumn), dtBIL_001.ProfEMailColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.ProfEMailColumn), value, dtBIL_001.ProfEMailColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_Identity is the only Int32 property. Bridator getter uses GetFieldInt and bridator setter
        ''' uses SetField(Of Int32). Changing the column type means changing both calls and the
        ''' property type together. With Option Strict Off, a mismatch still compiles and fails
        ''' only at run time.
        ''' </summary>
        Public Property Sys_Identity() As Int32
            Get
                Return GetFieldInt(Me(dtBIL_001.Sys_IdentityColumn), dtBIL_001.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Int32)
                SetField(Of Int32)(Me(dtBIL_001.Sys_IdentityColumn), value, dtBIL_001.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Telefono has no group suffix. It is a column apart from ProfTelefono, TelefonoAmm
        ''' and TelefonoLiq, and no accessor copies values between them.
        ''' </summary>
        Public Property Telefono() As String
            Get
                Return GetFieldString(Me(dtBIL_001.TelefonoColumn), dtBIL_001.TelefonoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.TelefonoColumn), value, dtBIL_001.TelefonoColumn.ColumnName)
            End Set
        End Property

        Public Property ProfTelefono() As String
            Get
                Return GetFieldString(Me(dtBIL_001.ProfTelefonoColumn), dtBIL_001.ProfTelefonoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.ProfTelefonoColumn), value, dtBIL_001.ProfTelefonoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' From here the fields come in groups by suffix: Amm, then Liq, then ColleLiqui1 and
        ''' ColleLiqui2. Each group has bridator own columns, and a setter in one group never writes
        ''' a column of another.
        ''' </summary>
        Public Property CodFisAmm() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodFisAmmColumn), dtBIL_001.CodFisAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodFisAmmColumn), value, dtBIL_001.CodFisAmmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CodComResAmm and ComResAmm are separate columns, and no accessor sets one from the
        ''' other. The same holds for the Liq and ColleLiqui pairs, so callers keep each pair
        ''' consistent.
        ''' </summary>
        Public Property CodComResAmm() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodComResAmmColumn), dtBIL_001.CodComResAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodComResAmmColumn), value, dtBIL_001.CodComResAmmColumn.ColumnName)
            End Set
        End Property

        Public Property ComResAmm() As String
            Get
                Return GetFieldString(Me(dtBIL_001.ComResAmmColumn), dtBIL_001.ComResAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.ComResAmmColumn), value, dtBIL_001.ComResAmmColumn.ColumnName)
            End Set
        End Property

        Public Property PrResAmm() As String
            Get
                Return GetFieldString(Me(dtBIL_001.PrResAmmColumn), dtBIL_001.PrResAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.PrResAmmColumn), value, dtBIL_001.PrResAmmColumn.ColumnName)
            End Set
        End Property

        Public Property CapResAmm() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CapResAmmColumn), dtBIL_001.CapResAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CapResAmmColumn), value, dtBIL_001.CapResAmmColumn.ColumnName)
            End Set
        End Property

        Public Property IndResAmm() As String
            Get
                Return GetFieldString(Me(dtBIL_001.IndResAmmColumn), dtBIL_001.IndResAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.IndResAmmColumn), value, dtBIL_001.IndResAmmColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoAmm() As String
            Get
                Return GetFieldString(Me(dtBIL_001.TelefonoAmmColumn), dtBIL_001.TelefonoAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.TelefonoAmmColumn), value, dtBIL_001.TelefonoAmmColumn.ColumnName)
            End Set
        End Property

        Public Property EMailAmm() As String
            Get
                Return GetFieldString(Me(dtBIL_001.EMailAmmColumn), dtBIL_001.EMailAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.EMailAmmColumn), value, dtBIL_001.EMailAmmColumn.ColumnName)
            End Set
        End Property

        Public Property CodFisLiq() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodFisLiqColumn), dtBIL_001.CodFisLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodFisLiqColumn), value, dtBIL_001.CodFisLiqColumn.ColumnName)
            End Set
        End Property

        Public Property CodComResLiq() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodComResLiqColumn), dtBIL_001.CodComResLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodComResLiqColumn), value, dtBIL_001.CodComResLiqColumn.ColumnName)
            End Set
        End Property

        Public Property ComResLiq() As String
            Get
                Return GetFieldString(Me(dtBIL_001.ComResLiqColumn), dtBIL_001.ComResLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.ComResLiqColumn), value, dtBIL_001.ComResLiqColumn.ColumnName)
            End Set
        End Property

        Public Property PrResLiq() As String
            Get
                Return GetFieldString(Me(dtBIL_001.PrResLiqColumn), dtBIL_001.PrResLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.PrResLiqColumn), value, dtBIL_001.PrResLiqColumn.ColumnName)
            End Set
        End Property

        Public Property CapResLiq() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CapResLiqColumn), dtBIL_001.CapResLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CapResLiqColumn), value, dtBIL_001.CapResLiqColumn.ColumnName)
            End Set
        End Property

        Public Property IndResLiq() As String
            Get
                Return GetFieldString(Me(dtBIL_001.IndResLiqColumn), dtBIL_001.IndResLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.IndResLiqColumn), value, dtBIL_001.IndResLiqColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoLiq() As String
            Get
                Return GetFieldString(Me(dtBIL_001.TelefonoLiqColumn), dtBIL_001.TelefonoLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.TelefonoLiqColumn), value, dtBIL_001.TelefonoLiqColumn.ColumnName)
            End Set
        End Property

        Public Property EMailLiq() As String
            Get
                Return GetFieldString(Me(dtBIL_001.EMailLiqColumn), dtBIL_001.EMailLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.EMailLiqColumn), value, dtBIL_001.EMailLiqColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The numeric suffix is part of the column name. The ColleLiqui1 and ColleLiqui2
        ''' properties map to distinct columns even where the rest of the name matches. A block
        ''' copied from one group to the other needs every suffix changed in both the Get and
        ''' the Set.
        ''' </summary>
        Public Property CodFisColleLiqui1() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodFisColleLiqui1Column), dtBIL_001.CodFisColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodFisColleLiqui1Column), value, dtBIL_001.CodFisColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property CodComResColleLiqui1() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodComResColleLiqui1Column), dtBIL_001.CodComResColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodComResColleLiqui1Column), value, dtBIL_001.CodComResColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property ComResColleLiqui1() As String
            Get
                Return GetFieldString(Me(dtBIL_001.ComResColleLiqui1Column), dtBIL_001.ComResColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.ComResColleLiqui1Column), value, dtBIL_001.ComResColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property PrResColleLiqui1() As String
            Get
                Return GetFieldString(Me(dtBIL_001.PrResColleLiqui1Column), dtBIL_001.PrResColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.PrResColleLiqui1Column), value, dtBIL_001.PrResColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property CapResColleLiqui1() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CapResColleLiqui1Column), dtBIL_001.CapResColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CapResColleLiqui1Column), value, dtBIL_001.CapResColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property IndResColleLiqui1() As String
            Get
                Return GetFieldString(Me(dtBIL_001.IndResColleLiqui1Column), dtBIL_001.IndResColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.IndResColleLiqui1Column), value, dtBIL_001.IndResColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoColleLiqui1() As String
            Get
                Return GetFieldString(Me(dtBIL_001.TelefonoColleLiqui1Column), dtBIL_001.TelefonoColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.TelefonoColleLiqui1Column), value, dtBIL_001.TelefonoColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property EMailColleLiqui1() As String
            Get
                Return GetFieldString(Me(dtBIL_001.EMailColleLiqui1Column), dtBIL_001.EMailColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.EMailColleLiqui1Column), value, dtBIL_001.EMailColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property CodFisColleLiqui2() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodFisColleLiqui2Column), dtBIL_001.CodFisColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodFisColleLiqui2Column), value, dtBIL_001.CodFisColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property CodComResColleLiqui2() As String
            Get
                Return GetFieldString(Me(dtBIL_001.CodComResColleLiqui2Column), dtBIL_001.CodComResColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dtBIL_001.CodComResColleLiqui2Column), value, dtBIL_001.CodComResColleLiqui2Column.ColumnName)
            End Set
        End Property

    End Class

End Class
