Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data

Partial Public Class ds750_358

  Inherits DataSetBase

  Partial Public Class _750_358Row
    Inherits DataRowBase


#Region " Class Members "

   ''' <summary>
   ''' Each amount has two properties under one name. This one has no arguments and can be read and
   ''' written. The overload below takes a Boolean and is read only. VB picks between them by
   ''' argument list, so G22_VarDimVal03 = x reaches this setter, and G22_VarDimVal03(True) can only
   ''' be read.
   ''' </summary>
   Public Property G22_VarDimVal03() As Long
      Get
        ' The plain getter always passes False as the sign option, so it returns the same as the
        ' overload called with False. A caller gets any other sign handling only through the
        ' overload.
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal03Column), dt750_358.G22_VarDimVal03Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        ' Me(column) reads the current cell before SetField runs. On a row that has been deleted,
        ' ADO.NET throws DeletedRowInaccessibleException at that read, so the setter writes
        ' nothing. SetField gets the column name as a separate argument, next to the cell value
        ' and the new value.
        MyBase.SetField(Me(dt750_358.G22_VarDimVal03Column), value, dt750_358.G22_VarDimVal03Column.ColumnName)
      End Set
    End Property
 ''' <summary>
 ''' Forwards the caller's flag to GetFieldLong unchanged. It uses the same column and column name
 ''' as the read and write property above, so both forms always read the same cell.
 ''' </summary>
 Public ReadOnly Property G22_VarDimVal03(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal03Column), dt750_358.G22_VarDimVal03Column.ColumnName, bolNegative)
      End Get
    End Property

      ''' <summary>
      ''' Codes are strings read through GetFieldString, which takes no sign option, so code
      ''' properties have no Boolean overload.
      ''' </summary>
      Public Property G22_VarDimCod04() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod04Column), dt750_358.G22_VarDimCod04Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod04Column), value, dt750_358.G22_VarDimCod04Column.ColumnName)
      End Set
    End Property

     Public Property G22_VarDimVal04() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal04Column), dt750_358.G22_VarDimVal04Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal04Column), value, dt750_358.G22_VarDimVal04Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_VarDimVal04(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal04Column), dt750_358.G22_VarDimVal04Column.ColumnName, bolNegative)
      End Get
    End Property

     Public Property G22_VarDimCod05() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod05Column), dt750_358.G22_VarDimCod05Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod05Column), value, dt750_358.G22_VarDimCod05Column.ColumnName)
      End Set
    End Property

     Public Property G22_VarDimVal05() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal05Column), dt750_358.G22_VarDimVal05Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal05Column), value, dt750_358.G22_VarDimVal05Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_VarDimVal05(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal05Column), dt750_358.G22_VarDimVal05Column.ColumnName, bolNegative)
      End Get
    End Property

     Public Property G22_VarDimCod06() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod06Column), dt750_358.G22_VarDimCod06Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod06Column), value, dt750_358.G22_VarDimCod06Column.ColumnName)
      End Set
    End Property

    Public Property G22_VarDimVal06() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal06Column), dt750_358.G22_VarDimVal06Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal06Column), value, dt750_358.G22_VarDimVal06Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_VarDimVal06(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal06Column), dt750_358.G22_VarDimVal06Column.ColumnName, bolNegative)
      End Get
    End Property

     Public Property G22_VarDimCod07() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod07Column), dt750_358.G22_VarDimCod07Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod07Column), value, dt750_358.G22_VarDimCod07Column.ColumnName)
      End Set
    End Property

    Public Property G22_VarDimVal07() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal07Column), dt750_358.G22_VarDimVal07Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal07Column), value, dt750_358.G22_VarDimVal07Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_VarDimVal07(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal07Column), dt750_358.G22_VarDimVal07Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The amount after this code here is G22_TotSpeRapp. No property in this row is named
    ''' G22_VarDimVal08, so code and amount pairs cannot be found by number alone.
    ''' </summary>
    Public Property G22_VarDimCod08() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod08Column), dt750_358.G22_VarDimCod08Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod08Column), value, dt750_358.G22_VarDimCod08Column.ColumnName)
      End Set
    End Property

     Public Property G22_TotSpeRapp() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_TotSpeRappColumn), dt750_358.G22_TotSpeRappColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_TotSpeRappColumn), value, dt750_358.G22_TotSpeRappColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_TotSpeRapp(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_TotSpeRappColumn), dt750_358.G22_TotSpeRappColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property G22_VarDimCod09() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod09Column), dt750_358.G22_VarDimCod09Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod09Column), value, dt750_358.G22_VarDimCod09Column.ColumnName)
      End Set
    End Property

    Public Property G22_VarDimVal09() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal09Column), dt750_358.G22_VarDimVal09Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal09Column), value, dt750_358.G22_VarDimVal09Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_VarDimVal09(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal09Column), dt750_358.G22_VarDimVal09Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property G22_VarDimCod10() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod10Column), dt750_358.G22_VarDimCod10Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod10Column), value, dt750_358.G22_VarDimCod10Column.ColumnName)
      End Set
    End Property

      Public Property G22_VarDimVal10() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal10Column), dt750_358.G22_VarDimVal10Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal10Column), value, dt750_358.G22_VarDimVal10Column.ColumnName)
      End Set
    End Property
     Public ReadOnly Property G22_VarDimVal10(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal10Column), dt750_358.G22_VarDimVal10Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property G22_VarDimCod11() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod11Column), dt750_358.G22_VarDimCod11Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod11Column), value, dt750_358.G22_VarDimCod11Column.ColumnName)
      End Set
    End Property

      Public Property G22_VarDimVal11() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal11Column), dt750_358.G22_VarDimVal11Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal11Column), value, dt750_358.G22_VarDimVal11Column.ColumnName)
      End Set
    End Property
     Public ReadOnly Property G22_VarDimVal11(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal11Column), dt750_358.G22_VarDimVal11Column.ColumnName, bolNegative)
      End Get
    End Property

     Public Property G22_VarDimCod12() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod12Column), dt750_358.G22_VarDimCod12Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod12Column), value, dt750_358.G22_VarDimCod12Column.ColumnName)
      End Set
    End Property

     Public Property G22_VarDimVal12() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal12Column), dt750_358.G22_VarDimVal12Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal12Column), value, dt750_358.G22_VarDimVal12Column.ColumnName)
      End Set
    End Property
  Public ReadOnly Property G22_VarDimVal12(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal12Column), dt750_358.G22_VarDimVal12Column.ColumnName, bolNegative)
      End Get
    End Property

      Public Property G22_VarDimCod13() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod13Column), dt750_358.G22_VarDimCod13Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod13Column), value, dt750_358.G22_VarDimCod13Column.ColumnName)
      End Set
    End Property

      Public Property G22_VarDimVal13() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal13Column), dt750_358.G22_VarDimVal13Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal13Column), value, dt750_358.G22_VarDimVal13Column.ColumnName)
      End Set
    End Property
  Public ReadOnly Property G22_VarDimVal13(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal13Column), dt750_358.G22_VarDimVal13Column.ColumnName, bolNegative)
      End Get
    End Property

     ''' <summary>
     ''' G22_VarDimCod14 is followed by G22_IrapVirtuale10, and G22_VarDimCod15 by
     ''' G22_IrapDipendente. These are not VarDimVal properties with the same number. Code that
     ''' loops over code and amount pairs by index must treat 08, 14 and 15 on their own.
     ''' </summary>
     Public Property G22_VarDimCod14() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod14Column), dt750_358.G22_VarDimCod14Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod14Column), value, dt750_358.G22_VarDimCod14Column.ColumnName)
      End Set
    End Property

     Public Property G22_IrapVirtuale10() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_IrapVirtuale10Column), dt750_358.G22_IrapVirtuale10Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_IrapVirtuale10Column), value, dt750_358.G22_IrapVirtuale10Column.ColumnName)
      End Set
    End Property
  Public ReadOnly Property G22_IrapVirtuale10(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_IrapVirtuale10Column), dt750_358.G22_IrapVirtuale10Column.ColumnName, bolNegative)
      End Get
    End Property

     Public Property G22_VarDimCod15() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod15Column), dt750_358.G22_VarDimCod15Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod15Column), value, dt750_358.G22_VarDimCod15Column.ColumnName)
      End Set
    End Property

    Public Property G22_IrapDipendente() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_IrapDipendenteColumn), dt750_358.G22_IrapDipendenteColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_IrapDipendenteColumn), value, dt750_358.G22_IrapDipendenteColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property G22_IrapDipendente(ByVal bolNegative As Boolean) As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_IrapDipendenteColumn), dt750_358.G22_IrapDipendenteColumn.ColumnName, bolNegative)
      End Get
    End Property

      Public Property G22_VarDimCod16() As String
      Get
        Return MyBase.GetFieldString(Me(dt750_358.G22_VarDimCod16Column), dt750_358.G22_VarDimCod16Column.ColumnName)
      End Get
      Set(ByVal value As String)
        MyBase.SetField(Me(dt750_358.G22_VarDimCod16Column), value, dt750_358.G22_VarDimCod16Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' G22_VarDimVal16 is the only amount in this row without a Boolean overload. A caller cannot
    ''' write G22_VarDimVal16(flag); only this getter, which passes False, is there.
    ''' </summary>
    Public Property G22_VarDimVal16() As Long
      Get
        Return MyBase.GetFieldLong(Me(dt750_358.G22_VarDimVal16Column), dt750_358.G22_VarDimVal16Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        MyBase.SetField(Me(dt750_358.G22_VarDimVal16Column), value, dt750_358.G22_VarDimVal16Column.ColumnName)
      End Set
    End Property


#End Region

  End Class

End Class
