Imports System
Imports System.Data
Imports System.Data.SqlTypes
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_301Row
        Inherits DataRowBase

        ''' <summary>
        ''' The properties come in groups of three per person: birth date (DatNas...), municipality
        ''' code (CodCom...) and municipality name (Com...). All are String, so this row carries a
        ''' birth date as text and imposes no date type on callers.
        ''' </summary>
        Public Property DatNasColleLiqui5() As String
            Get
                ' The getter reads through the row's default indexer and returns whatever
                ' GetFieldString makes of that value. How a null or empty cell comes back is
                ' settled there, not in this property, and the same holds for every getter in the
                ' class.
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasColleLiqui5Column), Me.dtBIL_301.DatNasColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The setter passes SetField three things: the value the column holds now, the new
                ' value and the column name. The column object and bridator name come from the same
                ' table member. When this block is copied for another field, both references on
                ' each line must be changed together. If only one is changed, the value of one
                ' column is passed under the name of another.
                Me.SetField(Me(Me.dtBIL_301.DatNasColleLiqui5Column), value, Me.dtBIL_301.DatNasColleLiqui5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The code and the name are separate columns, each with bridator own setter. Nothing in these
        ''' accessors ties one to the other, so a caller that changes one should set the other as
        ''' well.
        ''' </summary>
        Public Property CodComColleLiqui5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComColleLiqui5Column), Me.dtBIL_301.CodComColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComColleLiqui5Column), value, Me.dtBIL_301.CodComColleLiqui5Column.ColumnName)
            End Set
        End Property
        Public Property ComColleLiqui5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComColleLiqui5Column), Me.dtBIL_301.ComColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComColleLiqui5Column), value, Me.dtBIL_301.ComColleLiqui5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This birth-date property spells bridator person "Pre", while the code and name properties
        ''' below use "Pres". A search on one spelling misses the other, and since all are public,
        ''' renaming either one breaks callers.
        ''' </summary>
        Public Property DatNasPre() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasPreColumn), Me.dtBIL_301.DatNasPreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasPreColumn), value, Me.dtBIL_301.DatNasPreColumn.ColumnName)
            End Set
        End Property
        Public Property CodComPres() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComPresColumn), Me.dtBIL_301.CodComPresColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComPresColumn), value, Me.dtBIL_301.CodComPresColumn.ColumnName)
            End Set
        End Property
        Public Property ComPres() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComPresColumn), Me.dtBIL_301.ComPresColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComPresColumn), value, Me.dtBIL_301.ComPresColumn.ColumnName)
            End Set
        End Property
        Public Property DatNasAmmDel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasAmmDelColumn), Me.dtBIL_301.DatNasAmmDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasAmmDelColumn), value, Me.dtBIL_301.DatNasAmmDelColumn.ColumnName)
            End Set
        End Property
        Public Property CodComAmmDel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComAmmDelColumn), Me.dtBIL_301.CodComAmmDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComAmmDelColumn), value, Me.dtBIL_301.CodComAmmDelColumn.ColumnName)
            End Set
        End Property
        Public Property ComAmmDel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComAmmDelColumn), Me.dtBIL_301.ComAmmDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComAmmDelColumn), value, Me.dtBIL_301.ComAmmDelColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' "AmmiDis" here and "AmmDel" above differ in their prefix spelling. They are distinct
        ''' members and are not interchangeable.
        ''' </summary>
        Public Property DatNasAmmiDis() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasAmmiDisColumn), Me.dtBIL_301.DatNasAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasAmmiDisColumn), value, Me.dtBIL_301.DatNasAmmiDisColumn.ColumnName)
            End Set
        End Property
        Public Property CodComAmmiDis() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComAmmiDisColumn), Me.dtBIL_301.CodComAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComAmmiDisColumn), value, Me.dtBIL_301.CodComAmmiDisColumn.ColumnName)
            End Set
        End Property
        Public Property ComAmmiDis() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComAmmiDisColumn), Me.dtBIL_301.ComAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComAmmiDisColumn), value, Me.dtBIL_301.ComAmmiDisColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' AmmiCon1 to AmmiCon5 are five parallel slots with identical accessors, each over bridator own
        ''' three columns. A change to how one slot is read or written has to be repeated for all
        ''' five.
        ''' </summary>
        Public Property DatNasAmmiCon1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasAmmiCon1Column), Me.dtBIL_301.DatNasAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasAmmiCon1Column), value, Me.dtBIL_301.DatNasAmmiCon1Column.ColumnName)
            End Set
        End Property
        Public Property CodComAmmiCon1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComAmmiCon1Column), Me.dtBIL_301.CodComAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComAmmiCon1Column), value, Me.dtBIL_301.CodComAmmiCon1Column.ColumnName)
            End Set
        End Property
        Public Property ComAmmiCon1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComAmmiCon1Column), Me.dtBIL_301.ComAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComAmmiCon1Column), value, Me.dtBIL_301.ComAmmiCon1Column.ColumnName)
            End Set
        End Property
        Public Property DatNasAmmiCon2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasAmmiCon2Column), Me.dtBIL_301.DatNasAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasAmmiCon2Column), value, Me.dtBIL_301.DatNasAmmiCon2Column.ColumnName)
            End Set
        End Property
        Public Property CodComAmmiCon2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComAmmiCon2Column), Me.dtBIL_301.CodComAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComAmmiCon2Column), value, Me.dtBIL_301.CodComAmmiCon2Column.ColumnName)
            End Set
        End Property
        Public Property ComAmmiCon2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComAmmiCon2Column), Me.dtBIL_301.ComAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComAmmiCon2Column), value, Me.dtBIL_301.ComAmmiCon2Column.ColumnName)
            End Set
        End Property
        Public Property DatNasAmmiCon3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasAmmiCon3Column), Me.dtBIL_301.DatNasAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasAmmiCon3Column), value, Me.dtBIL_301.DatNasAmmiCon3Column.ColumnName)
            End Set
        End Property
        Public Property CodComAmmiCon3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComAmmiCon3Column), Me.dtBIL_301.CodComAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComAmmiCon3Column), value, Me.dtBIL_301.CodComAmmiCon3Column.ColumnName)
            End Set
        End Property
        Public Property ComAmmiCon3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComAmmiCon3Column), Me.dtBIL_301.ComAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComAmmiCon3Column), value, Me.dtBIL_301.ComAmmiCon3Column.ColumnName)
            End Set
        End Property
        Public Property DatNasAmmiCon4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasAmmiCon4Column), Me.dtBIL_301.DatNasAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasAmmiCon4Column), value, Me.dtBIL_301.DatNasAmmiCon4Column.ColumnName)
            End Set
        End Property
        Public Property CodComAmmiCon4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComAmmiCon4Column), Me.dtBIL_301.CodComAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComAmmiCon4Column), value, Me.dtBIL_301.CodComAmmiCon4Column.ColumnName)
            End Set
        End Property
        Public Property ComAmmiCon4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComAmmiCon4Column), Me.dtBIL_301.ComAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComAmmiCon4Column), value, Me.dtBIL_301.ComAmmiCon4Column.ColumnName)
            End Set
        End Property
        Public Property DatNasAmmiCon5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasAmmiCon5Column), Me.dtBIL_301.DatNasAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasAmmiCon5Column), value, Me.dtBIL_301.DatNasAmmiCon5Column.ColumnName)
            End Set
        End Property
        Public Property CodComAmmiCon5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComAmmiCon5Column), Me.dtBIL_301.CodComAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComAmmiCon5Column), value, Me.dtBIL_301.CodComAmmiCon5Column.ColumnName)
            End Set
        End Property
        Public Property ComAmmiCon5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComAmmiCon5Column), Me.dtBIL_301.ComAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComAmmiCon5Column), value, Me.dtBIL_301.ComAmmiCon5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' PresDir and PresDual below are groups of their own, with columns separate from Pres
        ''' above, even though all three names start the same way.
        ''' </summary>
        Public Property DatNasPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasPresDirColumn), Me.dtBIL_301.DatNasPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasPresDirColumn), value, Me.dtBIL_301.DatNasPresDirColumn.ColumnName)
            End Set
        End Property
        Public Property CodComPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComPresDirColumn), Me.dtBIL_301.CodComPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComPresDirColumn), value, Me.dtBIL_301.CodComPresDirColumn.ColumnName)
            End Set
        End Property
        Public Property ComPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComPresDirColumn), Me.dtBIL_301.ComPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComPresDirColumn), value, Me.dtBIL_301.ComPresDirColumn.ColumnName)
            End Set
        End Property
        Public Property DatNasPresDual() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasPresDualColumn), Me.dtBIL_301.DatNasPresDualColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasPresDualColumn), value, Me.dtBIL_301.DatNasPresDualColumn.ColumnName)
            End Set
        End Property
        Public Property CodComPresDual() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComPresDualColumn), Me.dtBIL_301.CodComPresDualColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComPresDualColumn), value, Me.dtBIL_301.CodComPresDualColumn.ColumnName)
            End Set
        End Property
        Public Property ComPresDual() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComPresDualColumn), Me.dtBIL_301.ComPresDualColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComPresDualColumn), value, Me.dtBIL_301.ComPresDualColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The professional's pair has no birth date, only the code and name of the tax-domicile
        ''' municipality. It follows the same getter and setter pattern as the officer groups.
        ''' </summary>
        Public Property ProfCodComFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ProfCodComFisColumn), Me.dtBIL_301.ProfCodComFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ProfCodComFisColumn), value, Me.dtBIL_301.ProfCodComFisColumn.ColumnName)
            End Set
        End Property
        Public Property ProfComFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ProfComFisColumn), Me.dtBIL_301.ProfComFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ProfComFisColumn), value, Me.dtBIL_301.ProfComFisColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
