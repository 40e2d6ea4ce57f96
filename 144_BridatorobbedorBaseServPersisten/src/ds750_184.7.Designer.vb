Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class ds750_184
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_184Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Overloads Property S111DebOltre12() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S111DebOltre12Column
                objValue = Me.Item(dcCol)
                S111DebOltre12 = Me.GetFieldlong(objValue, Me.dt750_184.S111DebOltre12Column.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S111DebOltre12Column
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S111DebOltre12Column.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S111DebOltre12(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S111DebOltre12Column
                objValue = Me.Item(dcCol)
                S111DebOltre12 = Me.GetFieldlong(objValue, Me.dt750_184.S111DebOltre12Column.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S111DebOltre12Column
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S111DebOltre12Column.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S112DebFor() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S112DebForColumn
                objValue = Me.Item(dcCol)
                S112DebFor = Me.GetFieldlong(objValue, Me.dt750_184.S112DebForColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S112DebForColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S112DebForColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S112DebFor(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S112DebForColumn
                objValue = Me.Item(dcCol)
                S112DebFor = Me.GetFieldlong(objValue, Me.dt750_184.S112DebForColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S112DebForColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S112DebForColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S113AltriDeb() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S113AltriDebColumn
                objValue = Me.Item(dcCol)
                S113AltriDeb = Me.GetFieldlong(objValue, Me.dt750_184.S113AltriDebColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S113AltriDebColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S113AltriDebColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S113AltriDeb(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S113AltriDebColumn
                objValue = Me.Item(dcCol)
                S113AltriDeb = Me.GetFieldlong(objValue, Me.dt750_184.S113AltriDebColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S113AltriDebColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S113AltriDebColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S114RatRiscPass() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S114RatRiscPassColumn
                objValue = Me.Item(dcCol)
                S114RatRiscPass = Me.GetFieldlong(objValue, Me.dt750_184.S114RatRiscPassColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S114RatRiscPassColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S114RatRiscPassColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S114RatRiscPass(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S114RatRiscPassColumn
                objValue = Me.Item(dcCol)
                S114RatRiscPass = Me.GetFieldlong(objValue, Me.dt750_184.S114RatRiscPassColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S114RatRiscPassColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S114RatRiscPassColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S115TotPassivo() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S115TotPassivoColumn
                objValue = Me.Item(dcCol)
                S115TotPassivo = Me.GetFieldlong(objValue, Me.dt750_184.S115TotPassivoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S115TotPassivoColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S115TotPassivoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S115TotPassivo(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S115TotPassivoColumn
                objValue = Me.Item(dcCol)
                S115TotPassivo = Me.GetFieldlong(objValue, Me.dt750_184.S115TotPassivoColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S115TotPassivoColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S115TotPassivoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S116Ric() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S116RicColumn
                objValue = Me.Item(dcCol)
                S116Ric = Me.GetFieldlong(objValue, Me.dt750_184.S116RicColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S116RicColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S116RicColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S116Ric(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S116RicColumn
                objValue = Me.Item(dcCol)
                S116Ric = Me.GetFieldlong(objValue, Me.dt750_184.S116RicColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S116RicColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S116RicColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S117_c1CostiDip() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c1CostiDipColumn
                objValue = Me.Item(dcCol)
                S117_c1CostiDip = Me.GetFieldlong(objValue, Me.dt750_184.S117_c1CostiDipColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c1CostiDipColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S117_c1CostiDipColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S117_c1CostiDip(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c1CostiDipColumn
                objValue = Me.Item(dcCol)
                S117_c1CostiDip = Me.GetFieldlong(objValue, Me.dt750_184.S117_c1CostiDipColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c1CostiDipColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S117_c1CostiDipColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S117_c2Costi() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c2CostiColumn
                objValue = Me.Item(dcCol)
                S117_c2Costi = Me.GetFieldlong(objValue, Me.dt750_184.S117_c2CostiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c2CostiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S117_c2CostiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S117_c2Costi(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c2CostiColumn
                objValue = Me.Item(dcCol)
                S117_c2Costi = Me.GetFieldlong(objValue, Me.dt750_184.S117_c2CostiColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c2CostiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S117_c2CostiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S118_c1NumAtti() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                S118_c1NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S118_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S118_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S118_c1NumAtti(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                S118_c1NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S118_c1NumAttiColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S118_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S118_c2Minusv() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c2MinusvColumn
                objValue = Me.Item(dcCol)
                S118_c2Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S118_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c2MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S118_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S118_c2Minusv(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c2MinusvColumn
                objValue = Me.Item(dcCol)
                S118_c2Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S118_c2MinusvColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c2MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S118_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S119_c1NumAtti() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                S119_c1NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S119_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S119_c1NumAtti(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                S119_c1NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S119_c1NumAttiColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S119_c2Minusv() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c2MinusvColumn
                objValue = Me.Item(dcCol)
                S119_c2Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S119_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c2MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S119_c2Minusv(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c2MinusvColumn
                objValue = Me.Item(dcCol)
                S119_c2Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S119_c2MinusvColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c2MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S119_c3NumAtti() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c3NumAttiColumn
                objValue = Me.Item(dcCol)
                S119_c3NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S119_c3NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c3NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c3NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S119_c3NumAtti(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c3NumAttiColumn
                objValue = Me.Item(dcCol)
                S119_c3NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S119_c3NumAttiColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c3NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c3NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S119_c4Minusv() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c4MinusvColumn
                objValue = Me.Item(dcCol)
                S119_c4Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S119_c4MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c4MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c4MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S119_c4Minusv(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c4MinusvColumn
                objValue = Me.Item(dcCol)
                S119_c4Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S119_c4MinusvColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c4MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c4MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S119_c5Dividendi() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c5DividendiColumn
                objValue = Me.Item(dcCol)
                S119_c5Dividendi = Me.GetFieldlong(objValue, Me.dt750_184.S119_c5DividendiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c5DividendiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c5DividendiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S119_c5Dividendi(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c5DividendiColumn
                objValue = Me.Item(dcCol)
                S119_c5Dividendi = Me.GetFieldlong(objValue, Me.dt750_184.S119_c5DividendiColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c5DividendiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c5DividendiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Property S120VarCritVal() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S120VarCritValColumn
                objValue = Me.Item(dcCol)
                S120VarCritVal = Me.GetFieldString(objValue, Me.dt750_184.S120VarCritValColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S120VarCritValColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S120VarCritValColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S121CodFis() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121CodFisColumn
                objValue = Me.Item(dcCol)
                S121CodFis = Me.GetFieldString(objValue, Me.dt750_184.S121CodFisColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121CodFisColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121CodFisColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S121IdEst() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121IdEstColumn
                objValue = Me.Item(dcCol)
                S121IdEst = Me.GetFieldString(objValue, Me.dt750_184.S121IdEstColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121IdEstColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121IdEstColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S121InvDiretto() As Short
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvDirettoColumn
                objValue = Me.Item(dcCol)
                S121InvDiretto = Me.GetFieldShort(objValue, Me.dt750_184.S121InvDirettoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvDirettoColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121InvDirettoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S121TipoStartUp() As Short
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121TipoStartUpColumn
                objValue = Me.Item(dcCol)
                S121TipoStartUp = Me.GetFieldShort(objValue, Me.dt750_184.S121TipoStartUpColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121TipoStartUpColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121TipoStartUpColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S121Trasparenza() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121TrasparenzaColumn
                objValue = Me.Item(dcCol)
                S121Trasparenza = Me.GetFieldString(objValue, Me.dt750_184.S121TrasparenzaColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121TrasparenzaColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121TrasparenzaColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S121Investimento() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvestimentoColumn
                objValue = Me.Item(dcCol)
                S121Investimento = Me.GetFieldlong(objValue, Me.dt750_184.S121InvestimentoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvestimentoColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121InvestimentoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S121Investimento(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvestimentoColumn
                objValue = Me.Item(dcCol)
                S121Investimento = Me.GetFieldlong(objValue, Me.dt750_184.S121InvestimentoColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvestimentoColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121InvestimentoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S121Detrazione() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121DetrazioneColumn
                objValue = Me.Item(dcCol)
                S121Detrazione = Me.GetFieldlong(objValue, Me.dt750_184.S121DetrazioneColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121DetrazioneColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121DetrazioneColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S121Detrazione(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121DetrazioneColumn
                objValue = Me.Item(dcCol)
                S121Detrazione = Me.GetFieldlong(objValue, Me.dt750_184.S121DetrazioneColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121DetrazioneColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121DetrazioneColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Property S122CodFis() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S122CodFisColumn
                objValue = Me.Item(dcCol)
                S122CodFis = Me.GetFieldString(objValue, Me.dt750_184.S122CodFisColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S122CodFisColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S122CodFisColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S122IdEst() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S122IdEstColumn
                objValue = Me.Item(dcCol)
                S122IdEst = Me.GetFieldString(objValue, Me.dt750_184.S122IdEstColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S122IdEstColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S122IdEstColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property

    End Class

End Class
