// The IRAP steps of the transfer that _TrasQuadri and _QuaIQ call and no file held: the IRAP
// front row of a return (750_040), whether it is closed, and the IS records of the 750-IS (GEIE
// members, rows 290 under the 040) and IS-EXP files (the 040's IS amounts).
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;
    using Bridator.obbedor.Base.Serv_Persistenza;
    using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
    using RALNELIA.obbedor.Base.Serv_PerSysTracont;

    public partial class DoapTra750
    {
        /// <summary>
        /// The states a return is locked in.
        /// </summary>
        private enum pen750Stato : short
        {
            InModifica = 1
        }

        /// <summary>
        /// A new IRAP row (040) of the current return, keyed to it and still detached; AreaUpd is
        /// false so that it is written only once something is set on it.
        /// </summary>
        private ds750_040._750_040Row _RetNewRigoIrap(ds750_040 ds040)
        {
            ds750_040._750_040Row dr040 = ds040._750_040.New_750_040Row();
            dr040.ChiavePadre = _drAnagragrafica750.KeyDic;
            dr040.ChiaveCustom = "040";
            dr040.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
            dr040.Sys_NumDic = int.Parse(dr040.ChiavePadre);
            dr040.AreaUpd = false;
            return dr040;
        }

        /// <summary>
        /// Whether the IRAP section (040) of the current return is closed; a return with no 040 row
        /// is not.
        /// </summary>
        private bool _QuadroChiusoIrap()
        {
            Conditions cond;
            string strFiltro;
            ds750_040 ds040 = new ds750_040();
            DataRow[] drs040;
            _PrepareCondition(ds040._750_040.TableName, out cond, out strFiltro);
            ds040 = (ds750_040)_objDsContanier.Load(ds040, ds040._750_040.TableName, cond, strFiltro, out drs040, true);
            if (drs040 == null || drs040.Length == 0) return false;
            return ((ds750_040._750_040Row)drs040[0]).QuadroChiuso == "X";
        }

        /// <summary>
        /// One GEIE member of the 750-IS file: a new row 290 under the return's 040 (the next
        /// ChiaveMov), with its tax code and amount. A closed 040 takes nothing (flag 15, as for the
        /// IRAP section). A row that got a value is added with Provenienza Trasf, its 040 created if
        /// missing, and the IRAP section marked to be recalculated.
        /// </summary>
        private void _QuaISGeie(DataRow dr)
        {
            dsTmpTraSP.X816ISRow drX816 = (dsTmpTraSP.X816ISRow)dr;
            Conditions cond;
            string strFiltro;
            ds750_040 ds040 = new ds750_040();
            DataRow[] drs040;
            _PrepareCondition(ds040._750_040.TableName, out cond, out strFiltro);
            ds040 = (ds750_040)_objDsContanier.Load(ds040, ds040._750_040.TableName, cond, strFiltro, out drs040, true);
            ds750_040._750_040Row dr040 = (drs040 == null || drs040.Length == 0) ? _RetNewRigoIrap(ds040) : (ds750_040._750_040Row)drs040[0];
            if (dr040.QuadroChiuso == "X")
            {
                _intFlagQuadroChiuso = 15;
                return;
            }

            ds750_290 ds290 = new ds750_290();
            DataRow[] drs290;
            _PrepareConditionSon(ds290._750_290.TableName, out cond, out strFiltro);
            ds290 = (ds750_290)_objDsContanier.Load(ds290, ds290._750_290.TableName, cond, strFiltro, out drs290, false);
            ds750_290._750_290Row dr290 = ds290._750_290.New_750_290Row();
            dr290.ChiavePadreDic = _drAnagragrafica750.KeyDic;
            dr290.ChiavePadreCustom = "040";
            dr290.ChiaveCustom = "290";
            string strFiltroMov = string.Format("ChiavePadreDic='{0}' AND Sys_NumArc='{1}'", _drAnagragrafica750.KeyDic, _drAnagragrafica750.Sys_NumArc);
            long lngUltimo = Utils.LastKeyMovFilter(ds290, strFiltroMov, ds290._750_290.ChiaveMovColumn.ColumnName);
            dr290.ChiaveMov = string.Format("{0:D4}", ++lngUltimo);
            dr290.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
            dr290.Sys_NumDic = int.Parse(dr290.ChiavePadreDic);
            dr290.AreaUpd = false;
            dr290.CodFis = drX816.X816_CodFiscale;
            dr290.GEIE = Calcoli.ValLong(drX816.X816_GEIE.ToString());
            dr290.AreaUpd = dr290.AreaUpd || dr290.CodFis.Trim() != "" || dr290.GEIE != 0;

            if (dr290.AreaUpd)
            {
                dr290.Provenienza = (short)PersisTracont.ProvenienzaDatiTracont.Trasf;
                if (dr290.RowState == DataRowState.Detached) ds290._750_290.Add_750_290Row(dr290);
                if (dr040.RowState == DataRowState.Detached)
                {
                    dr040.AreaUpd = true;
                    dr040.TipoIns = 2;
                    ds040._750_040.Add_750_040Row(dr040);
                }
                _drQuadriCompilati750.RichIrap = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";
                _shrmTipoDich_Irap = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
        }

        /// <summary>
        /// One record of the IS-EXP file: its IS amounts go into the return's 040 (created when
        /// missing), while the changes are tracked; a closed 040 takes nothing (flag 15). The
        /// amounts the 040 has no column for (IS4c3, IS5c2, LavStag, DedCosRes, IS9, IS11c2) are not
        /// carried.
        /// </summary>
        private void _QuaIS_SD(DataRow dr)
        {
            dsTmpTraSP.X818IRAPRow drX818 = (dsTmpTraSP.X818IRAPRow)dr;
            Conditions cond;
            string strFiltro;
            ds750_040 ds040 = new ds750_040();
            DataRow[] drs040;
            _PrepareCondition(ds040._750_040.TableName, out cond, out strFiltro);
            ds040 = (ds750_040)_objDsContanier.Load(ds040, ds040._750_040.TableName, cond, strFiltro, out drs040, true);
            ds750_040._750_040Row dr040 = (drs040 == null || drs040.Length == 0) ? _RetNewRigoIrap(ds040) : (ds750_040._750_040Row)drs040[0];
            if (dr040.QuadroChiuso == "X")
            {
                _intFlagQuadroChiuso = 15;
                return;
            }

            _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { dr040 });
            _objTrasferimentiEventHandler.ColorId.CreateShadow();
            long lngIS1c2 = Calcoli.ValLong(drX818.X818_IS1c2.ToString());
            long lngIS4DiCuiAdd = Calcoli.ValLong(drX818.X818_IS4DiCuiAdd.ToString());
            dr040.IS1c2 = lngIS1c2;
            dr040.IS4DiCuiAdd = lngIS4DiCuiAdd;

            if (dr040.AreaUpd)
            {
                if (dr040.RowState == DataRowState.Detached)
                {
                    dr040.TipoIns = 2;
                    ds040._750_040.Add_750_040Row(dr040);
                }
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr040.ForzaQuadro, ds040);
                _drQuadriCompilati750.RichIrap = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";
                _shrmTipoDich_Irap = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            _WriteDataChkListContab();
            _objTrasferimentiEventHandler.ColorId.CloseShadow();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { dr040 });
        }
    }
}
