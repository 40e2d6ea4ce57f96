Partial Public Class ds750_011
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_011Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Calc_K accepts only 0 or 1. Any other value is not stored and the user gets a warning.
        ''' </summary>
        Public Property Calc_K() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_011.Calc_KColumn), dt750_011.Calc_KColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The allowed values are kept as one pipe-separated string, and the check is
                ' whether the value's text occurs in that string. To allow a new value, add it
                ' here and in the matching combo.
                Dim strValues As String = "0|1"
                ' A rejected value raises no exception, so the column keeps bridator previous value. A
                ' caller can only tell the write was refused by reading the property back.
                If Not strValues.Contains(value.ToString) Then
                    ' This message box blocks until the user closes it, so any code that sets this
                    ' property has to run where a dialog can be shown.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_K della tabella 750_011", value.ToString))
                Else
                    MyBase.SetField(Of Short)(Me(dt750_011.Calc_KColumn), value, dt750_011.Calc_KColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The code, name, place, date and address fields are free text. Their setters do no format
        ''' or length check, so any value, including an empty string, is written as given.
        ''' </summary>
        Public Property CodFis() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CodFisColumn), dt750_011.CodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.CodFisColumn), value, dt750_011.CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property CognNom() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CognNomColumn), dt750_011.CognNomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.CognNomColumn), value, dt750_011.CognNomColumn.ColumnName)
            End Set
        End Property

        Public Property CodAna() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CodAnaColumn), dt750_011.CodAnaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.CodAnaColumn), value, dt750_011.CodAnaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The change date and time are kept in separate text columns, and nothing here keeps them
        ''' in step with each other.
        ''' </summary>
        Public Property DatVarCar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.DatVarCarColumn), dt750_011.DatVarCarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.DatVarCarColumn), value, dt750_011.DatVarCarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarCar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.OraVarCarColumn), dt750_011.OraVarCarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.OraVarCarColumn), value, dt750_011.OraVarCarColumn.ColumnName)
            End Set
        End Property

        Public Property DatVarAna() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.DatVarAnaColumn), dt750_011.DatVarAnaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.DatVarAnaColumn), value, dt750_011.DatVarAnaColumn.ColumnName)
            End Set
        End Property

        Public Property OraVarAna() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.OraVarAnaColumn), dt750_011.OraVarAnaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.OraVarAnaColumn), value, dt750_011.OraVarAnaColumn.ColumnName)
            End Set
        End Property

        Public Property Sesso() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.SessoColumn), dt750_011.SessoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' A single space is one of the allowed values, so a blank sex code can be stored.
                ' Calling ToString on a Nothing value throws before the check runs.
                Dim strValues As String = " |M|F"
                If Not strValues.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Sesso della tabella 750_011", value.ToString))
                Else
                    ' The check works on the exact text, so lower-case "m" or "f" is rejected.
                    MyBase.SetField(Of String)(Me(dt750_011.SessoColumn), value, dt750_011.SessoColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property CodComNas() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CodComNasColumn), dt750_011.CodComNasColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.CodComNasColumn), value, dt750_011.CodComNasColumn.ColumnName)
            End Set
        End Property

        Public Property ComNas() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.ComNasColumn), dt750_011.ComNasColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.ComNasColumn), value, dt750_011.ComNasColumn.ColumnName)
            End Set
        End Property

        Public Property ProNas() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.ProNasColumn), dt750_011.ProNasColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.ProNasColumn), value, dt750_011.ProNasColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The birth date is stored as text, not as a date, so comparing or sorting on it follows
        ''' string order.
        ''' </summary>
        Public Property DatNas() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.DatNasColumn), dt750_011.DatNasColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.DatNasColumn), value, dt750_011.DatNasColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' OccPrev uses the same 0 or 1 rule as Calc_K. A rejected value leaves the stored value
        ''' unchanged and shows a warning.
        ''' </summary>
        Public Property OccPrev() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_011.OccPrevColumn), dt750_011.OccPrevColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Dim strValues As String = "0|1"
                If Not strValues.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna OccPrev della tabella 750_011", value.ToString))
                Else
                    MyBase.SetField(Of Short)(Me(dt750_011.OccPrevColumn), value, dt750_011.OccPrevColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The plain getter always passes False as the flag. To read with the flag set, use the
        ''' overload below.
        ''' </summary>
        Public Overloads Property Part() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_011.PartColumn), dt750_011.PartColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(dt750_011.PartColumn), value, dt750_011.PartColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only, and both versions read the same Part column. Only the flag
        ''' passed to GetFieldDec differs.
        ''' </summary>
        Public Overloads ReadOnly Property Part(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(dt750_011.PartColumn), dt750_011.PartColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CalcMesi and Mesi are stored without any range check, so values outside 0 to 12, or
        ''' negative ones, are kept as given.
        ''' </summary>
        Public Property CalcMesi() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_011.CalcMesiColumn), dt750_011.CalcMesiColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Of Short)(Me(dt750_011.CalcMesiColumn), value, dt750_011.CalcMesiColumn.ColumnName)
            End Set
        End Property

        Public Property Mesi() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_011.MesiColumn), dt750_011.MesiColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Of Short)(Me(dt750_011.MesiColumn), value, dt750_011.MesiColumn.ColumnName)
            End Set
        End Property

        Public Property Qualifica() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.QualificaColumn), dt750_011.QualificaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' A single space is allowed as a blank qualification next to A, B and R. Any other
                ' text is refused with a warning and leaves the column unchanged.
                Dim strValues As String = " |A|B|R"
                If Not strValues.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Qualifica della tabella 750_011", value.ToString))
                Else
                    MyBase.SetField(Of String)(Me(dt750_011.QualificaColumn), value, dt750_011.QualificaColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property BarCreImp() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.BarCreImpColumn), dt750_011.BarCreImpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.BarCreImpColumn), value, dt750_011.BarCreImpColumn.ColumnName)
            End Set
        End Property

        Public Property CodComRes() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CodComResColumn), dt750_011.CodComResColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.CodComResColumn), value, dt750_011.CodComResColumn.ColumnName)
            End Set
        End Property

        Public Property ComRes() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.ComResColumn), dt750_011.ComResColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.ComResColumn), value, dt750_011.ComResColumn.ColumnName)
            End Set
        End Property

        Public Property ProRes() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.ProResColumn), dt750_011.ProResColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.ProResColumn), value, dt750_011.ProResColumn.ColumnName)
            End Set
        End Property

        Public Property IndRes() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.IndResColumn), dt750_011.IndResColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.IndResColumn), value, dt750_011.IndResColumn.ColumnName)
            End Set
        End Property

        Public Property CapRes() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CapResColumn), dt750_011.CapResColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.CapResColumn), value, dt750_011.CapResColumn.ColumnName)
            End Set
        End Property

        Public Property Telefono() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.TelefonoColumn), dt750_011.TelefonoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.TelefonoColumn), value, dt750_011.TelefonoColumn.ColumnName)
            End Set
        End Property

        Public Property CodComAbPrinc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.CodComAbPrincColumn), dt750_011.CodComAbPrincColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.CodComAbPrincColumn), value, dt750_011.CodComAbPrincColumn.ColumnName)
            End Set
        End Property

        Public Property ComAbPrinc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.ComAbPrincColumn), dt750_011.ComAbPrincColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.ComAbPrincColumn), value, dt750_011.ComAbPrincColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The amount fields CapSocAcc, RitRiatt, RedDom and RedFabb share one pattern. The plain
        ''' getter passes False as the flag, and a read-only overload passes the caller's flag for
        ''' the same column.
        ''' </summary>
        Public Overloads Property CapSocAcc() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.CapSocAccColumn), dt750_011.CapSocAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter stores the value as given, with no sign or range check.
                MyBase.SetField(Of Long)(Me(dt750_011.CapSocAccColumn), value, dt750_011.CapSocAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only because it is only a different way of reading CapSocAcc. Writes go through the
        ''' plain property.
        ''' </summary>
        Public Overloads ReadOnly Property CapSocAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.CapSocAccColumn), dt750_011.CapSocAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AttQuoRA() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.AttQuoRAColumn), dt750_011.AttQuoRAColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.AttQuoRAColumn), value, dt750_011.AttQuoRAColumn.ColumnName)
            End Set
        End Property

        Public Overloads Property RitRiatt() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RitRiattColumn), dt750_011.RitRiattColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dt750_011.RitRiattColumn), value, dt750_011.RitRiattColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as RitRiatt above, read with the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property RitRiatt(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RitRiattColumn), dt750_011.RitRiattColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BarPart() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_011.BarPartColumn), dt750_011.BarPartColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(dt750_011.BarPartColumn), value, dt750_011.BarPartColumn.ColumnName)
            End Set
        End Property

        Public Overloads Property RedDom() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RedDomColumn), dt750_011.RedDomColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dt750_011.RedDomColumn), value, dt750_011.RedDomColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as RedDom above, read with the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property RedDom(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RedDomColumn), dt750_011.RedDomColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property RedFabb() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RedFabbColumn), dt750_011.RedFabbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(dt750_011.RedFabbColumn), value, dt750_011.RedFabbColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as RedFabb above, read with the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property RedFabb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_011.RedFabbColumn), dt750_011.RedFabbColumn.ColumnName, bolNegative)
            End Get
        End Property


    End Class


End Class
