Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase




Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _IMP_280Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each amount in this row has the same shape. A read/write property passes the cell
        ''' value, the DataColumn and the column name to the base-class helpers. A read-only
        ''' overload with the same name adds the bolNegative flag. Int64 and Long are the same
        ''' type in Visual Basic, so mixing the two spellings in one property does not change
        ''' bridator type.
        ''' </summary>
        Public Property CostiMatPrime() As Int64
            Get
                ' The parameterless getter always passes False as the sign flag. Callers who
                ' want the sign reversed must use the overload that takes bolNegative.
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.CostiMatPrimeColumn), dtIMP_280.CostiMatPrimeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Me(column) reads the current cell through the DataRow indexer, so the helper
                ' gets the existing content along with the new value and the column name.
                MyBase.SetField(Me(Me.dtIMP_280.CostiMatPrimeColumn), value, dtIMP_280.CostiMatPrimeColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only, so no value is written back through it. All writes go
        ''' through the parameterless property. CostiMatPrime and CostiMatPrime(False) make the
        ''' same helper call with the same flag.
        ''' </summary>
        Public ReadOnly Property CostiMatPrime(bolNegative as boolean) As Long
            Get
                ' bolNegative is passed through unchanged, so True and False reach the helper
                ' exactly as the caller gave them.
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.CostiMatPrimeColumn), dtIMP_280.CostiMatPrimeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriCompPosImp() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltriCompPosImpColumn), dtIMP_280.AltriCompPosImpColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The cell and the column name both come from the same table member. If one is
                ' switched to a different column and the other is not, the helper gets a cell
                ' paired with the wrong name.
                MyBase.SetField(Me(Me.dtIMP_280.AltriCompPosImpColumn), value, dtIMP_280.AltriCompPosImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriCompPosImp(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltriCompPosImpColumn), dtIMP_280.AltriCompPosImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This follows the same pattern as CostiMatPrime. A new amount added here needs both
        ''' forms, each using one column member throughout.
        ''' </summary>
        Public Property CostiProdServ() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.CostiProdServColumn), dtIMP_280.CostiProdServColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.CostiProdServColumn), value, dtIMP_280.CostiProdServColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostiProdServ(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.CostiProdServColumn), dtIMP_280.CostiProdServColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltroSpAcqServ() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltroSpAcqServColumn), dtIMP_280.AltroSpAcqServColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AltroSpAcqServColumn), value, dtIMP_280.AltroSpAcqServColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltroSpAcqServ(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltroSpAcqServColumn), dtIMP_280.AltroSpAcqServColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriCostiServ() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltriCostiServColumn), dtIMP_280.AltriCostiServColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AltriCostiServColumn), value, dtIMP_280.AltriCostiServColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriCostiServ(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltriCostiServColumn), dtIMP_280.AltriCostiServColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each amount has bridator own column on the table. Copying a block without renaming every
        ''' column reference makes two properties read and write the same cell.
        ''' </summary>
        Public Property LeasingBeniMob() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.LeasingBeniMobColumn), dtIMP_280.LeasingBeniMobColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.LeasingBeniMobColumn), value, dtIMP_280.LeasingBeniMobColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property LeasingBeniMob(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.LeasingBeniMobColumn), dtIMP_280.LeasingBeniMobColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property GodBMobNoFin() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.GodBMobNoFinColumn), dtIMP_280.GodBMobNoFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.GodBMobNoFinColumn), value, dtIMP_280.GodBMobNoFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property GodBMobNoFin(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.GodBMobNoFinColumn), dtIMP_280.GodBMobNoFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property LeaOltreDurata() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.LeaOltreDurataColumn), dtIMP_280.LeaOltreDurataColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.LeaOltreDurataColumn), value, dtIMP_280.LeaOltreDurataColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property LeaOltreDurata(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.LeaOltreDurataColumn), dtIMP_280.LeaOltreDurataColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriCostiGodBeni() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltriCostiGodBeniColumn), dtIMP_280.AltriCostiGodBeniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AltriCostiGodBeniColumn), value, dtIMP_280.AltriCostiGodBeniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriCostiGodBeni(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltriCostiGodBeniColumn), dtIMP_280.AltriCostiGodBeniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreSpProfEst() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltreSpProfEstColumn), dtIMP_280.AltreSpProfEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AltreSpProfEstColumn), value, dtIMP_280.AltreSpProfEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreSpProfEst(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltreSpProfEstColumn), dtIMP_280.AltreSpProfEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreSpCoCoCo() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltreSpCoCoCoColumn), dtIMP_280.AltreSpCoCoCoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AltreSpCoCoCoColumn), value, dtIMP_280.AltreSpCoCoCoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreSpCoCoCo(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltreSpCoCoCoColumn), dtIMP_280.AltreSpCoCoCoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreSpP_Terzi() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltreSpP_TerziColumn), dtIMP_280.AltreSpP_TerziColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AltreSpP_TerziColumn), value, dtIMP_280.AltreSpP_TerziColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreSpP_Terzi(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltreSpP_TerziColumn), dtIMP_280.AltreSpP_TerziColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreSpLavDip() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltreSpLavDipColumn), dtIMP_280.AltreSpLavDipColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AltreSpLavDipColumn), value, dtIMP_280.AltreSpLavDipColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreSpLavDip(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltreSpLavDipColumn), dtIMP_280.AltreSpLavDipColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Only the column member links this property to bridator cell. Renaming the property leaves
        ''' the column and bridator stored values as they are.
        ''' </summary>
        Public Property SpBeni516Euro() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.SpBeni516EuroColumn), dtIMP_280.SpBeni516EuroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.SpBeni516EuroColumn), value, dtIMP_280.SpBeni516EuroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpBeni516Euro(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.SpBeni516EuroColumn), dtIMP_280.SpBeni516EuroColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The getter and setter use the same column, so a value set here reads back through
        ''' the parameterless getter with the sign flag False.
        ''' </summary>
        Public Property AmmBeniStrum() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AmmBeniStrumColumn), dtIMP_280.AmmBeniStrumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AmmBeniStrumColumn), value, dtIMP_280.AmmBeniStrumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmBeniStrum(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AmmBeniStrumColumn), dtIMP_280.AmmBeniStrumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreQuoteAmm() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltreQuoteAmmColumn), dtIMP_280.AltreQuoteAmmColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AltreQuoteAmmColumn), value, dtIMP_280.AltreQuoteAmmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreQuoteAmm(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltreQuoteAmmColumn), dtIMP_280.AltreQuoteAmmColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The bolNegative overload below shares this name. With an argument, the call resolves
        ''' to the read-only form and cannot be assigned to.
        ''' </summary>
        Public Property Accantonamenti() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AccantonamentiColumn), dtIMP_280.AccantonamentiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AccantonamentiColumn), value, dtIMP_280.AccantonamentiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Accantonamenti(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AccantonamentiColumn), dtIMP_280.AccantonamentiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AbRivisteGiornali() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AbRivisteGiornaliColumn), dtIMP_280.AbRivisteGiornaliColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AbRivisteGiornaliColumn), value, dtIMP_280.AbRivisteGiornaliColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AbRivisteGiornali(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AbRivisteGiornaliColumn), dtIMP_280.AbRivisteGiornaliColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriOneriGest() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltriOneriGestColumn), dtIMP_280.AltriOneriGestColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AltriOneriGestColumn), value, dtIMP_280.AltriOneriGestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriOneriGest(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltriOneriGestColumn), dtIMP_280.AltriOneriGestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AssSoloLavoro() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AssSoloLavoroColumn), dtIMP_280.AssSoloLavoroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AssSoloLavoroColumn), value, dtIMP_280.AssSoloLavoroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AssSoloLavoro(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AssSoloLavoroColumn), dtIMP_280.AssSoloLavoroColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Both forms of this property take the sign only from the bolNegative argument. The
        ''' property name alone does not reverse it.
        ''' </summary>
        Public Property AltriCompNeg() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltriCompNegColumn), dtIMP_280.AltriCompNegColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AltriCompNegColumn), value, dtIMP_280.AltriCompNegColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriCompNeg(bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltriCompNegColumn), dtIMP_280.AltriCompNegColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This amount has only the read/write form and no bolNegative overload. Bridator getter
        ''' always passes False, so a reversed-sign read of this column needs a new overload in
        ''' the same shape as the others.
        ''' </summary>
        Public Property AltroGestFin() As Int64
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_280.AltroGestFinColumn), dtIMP_280.AltroGestFinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_280.AltroGestFinColumn), value, dtIMP_280.AltroGestFinColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
