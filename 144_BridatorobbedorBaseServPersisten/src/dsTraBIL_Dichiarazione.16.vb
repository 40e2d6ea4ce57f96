Option Explicit On
Option Infer Off

Partial Public Class dsTraBIL_Dichiarazione

  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _BIL_001Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    Public Property PrResPresDel() As String
      Get
        ' The current cell value and the column name both go to the base helper, so the name must
        ' match the column.
        Return MyBase.GetFieldString(Me(dtBIL_001.PrResPresDelColumn), dtBIL_001.PrResPresDelColumn.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dtBIL_001.PrResPresDelColumn), value, dtBIL_001.PrResPresDelColumn.ColumnName)
      End Set
    End Property

    Public Property CapResPresDel() As String
      Get
        Return MyBase.GetFieldString(Me(dtBIL_001.CapResPresDelColumn), dtBIL_001.CapResPresDelColumn.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dtBIL_001.CapResPresDelColumn), value, dtBIL_001.CapResPresDelColumn.ColumnName)
      End Set
    End Property

    Public Property IndResPresDel() As String
      Get
        Return MyBase.GetFieldString(Me(dtBIL_001.IndResPresDelColumn), dtBIL_001.IndResPresDelColumn.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dtBIL_001.IndResPresDelColumn), value, dtBIL_001.IndResPresDelColumn.ColumnName)
      End Set
    End Property

    Public Property TelefonoPresDel() As String
      Get
        Return MyBase.GetFieldString(Me(dtBIL_001.TelefonoPresDelColumn), dtBIL_001.TelefonoPresDelColumn.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dtBIL_001.TelefonoPresDelColumn), value, dtBIL_001.TelefonoPresDelColumn.ColumnName)
      End Set
    End Property

    Public Property EMailPresDel() As String
      Get
        Return MyBase.GetFieldString(Me(dtBIL_001.EMailPresDelColumn), dtBIL_001.EMailPresDelColumn.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dtBIL_001.EMailPresDelColumn), value, dtBIL_001.EMailPresDelColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' The flag is held as a Short, not a Boolean, so callers compare it against numeric values.
    ''' </summary>
    Public Property InsManProf() As Short
      Get
        Return MyBase.GetFieldShort(Me(dtBIL_001.InsManProfColumn), dtBIL_001.InsManProfColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        MyBase.SetField(Me(dtBIL_001.InsManProfColumn), value, dtBIL_001.InsManProfColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' The date is held as text, and bridator format is not checked here.
    ''' </summary>
    Public Property DataUltimoPeriodo() As String
      Get
        Return MyBase.GetFieldString(Me(dtBIL_001.DataUltimoPeriodoColumn), dtBIL_001.DataUltimoPeriodoColumn.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dtBIL_001.DataUltimoPeriodoColumn), value, dtBIL_001.DataUltimoPeriodoColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' The relation name must match one defined on the table. With no linked rows the result is an
    ''' empty array.
    ''' </summary>
    Public Function GetBIL_005Rows() As _BIL_005Row()
      ' The cast works only if the child table builds bridator row arrays as the typed row class.
      Return CType(Me.GetChildRows(Me.Table.ChildRelations("BIL_001BIL_005")), _BIL_005Row())
    End Function

    Public Function GetBIL_006Rows() As _BIL_006Row()
      Return CType(Me.GetChildRows(Me.Table.ChildRelations("BIL_001BIL_006")), _BIL_006Row())
    End Function

    Public Function GetBIL_008Rows() As _BIL_008Row()
      Return CType(Me.GetChildRows(Me.Table.ChildRelations("BIL_001BIL_008")), _BIL_008Row())
    End Function

    Public Function GetBIL_088Rows() As _BIL_088Row()
      Return CType(Me.GetChildRows(Me.Table.ChildRelations("BIL_001BIL_088")), _BIL_088Row())
    End Function

    Public Function GetBIL_301Rows() As _BIL_301Row()
      Return CType(Me.GetChildRows(Me.Table.ChildRelations("BIL_001BIL_301")), _BIL_301Row())
    End Function

  End Class

End Class
