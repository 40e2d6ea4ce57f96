/*
 * Transfers IRAP data from the temporary source rows (X830IRPubb, X832ISQua, X835ISExp) into the
 * 760 declaration tables. Each method loads the target dataset through _objDsContanier, picks or
 * builds a parent row, and fills a child row from the source. A parent created here stays detached
 * and is added only if the child write sets AreaUpd; the child row is attached the same way. When
 * data is written, the methods mark flags on _drQuadriCompilati760, copy _shrTipoDichiarazione
 * into _shrmTipoDich_Irap and call _WriteChkListContab. The IS transfers stop when row 040 is
 * closed and record the reason in _intFlagQuadroChiuso.
 */
using System;
using System.Data;
using System.Linq;
using RALNELIA.Framework.CS.Base.Serv_Utility;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.p760.Base.Serv_Persistenza;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    partial class DoapTra760
    {
        /// <summary>
        /// Writes the region section into one new 050 row under a single 049 parent, reusing a
        /// loaded parent or building a detached one.
        /// </summary>
        private void _IRAP_Sez3_NoFunz(DataRow dr)
        {
            dsTmpTraSC.X830IRPubbRow drSource = (dsTmpTraSC.X830IRPubbRow)dr;
            dsTmpTraSC.X830IRPubbDataTable dtSource = _dsTmpTraSC.X830IRPubb;

            // ROW 049
            Conditions cond;
            string stMovKey;
            ds760_049 dsIR_049 = new ds760_049();
            ds760_049._760_049DataTable dt049 = dsIR_049._760_049;
            ds760_049._760_049Row dr049;
            DataRow[] dataRows049;
            // The parent table uses _PrepareCondition and the child table _PrepareConditionSon, so
            // each load gets the condition for its own level.
            _PrepareCondition(dsIR_049._760_049.TableName, out cond, out stMovKey);
            // Load returns the dataset to work on, which replaces the local one, and hands back
            // the matching rows through dataRows049.
            dsIR_049 = (ds760_049)_objDsContanier.Load(dsIR_049, dsIR_049._760_049.TableName, cond, stMovKey, out dataRows049, true);
            // With no 049 row loaded, a new one is built but not added; it is attached later only
            // if the 050 row ends up with data. int.Parse throws if KeyDic is not a numeric
            // string.
            if (dataRows049 == null || dataRows049.Length == 0)
            {
                dr049 = dsIR_049._760_049.New_760_049Row();
                dr049.ChiavePadre = _drAnagragrafica760.KeyDic;
                dr049.ChiaveCustom = "049";
                dr049.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                dr049.Sys_NumDic = int.Parse(dr049.ChiavePadre);
                dr049.AreaUpd = false; // Non far partire l'update della 049
            }
            else
            {
                // Only the first loaded 049 row is used.
                dr049 = (ds760_049._760_049Row)dataRows049[0];
            }

            // ROW 050
            ds760_050 dsIR_050 = new ds760_050();
            ds760_050._760_050DataTable dt050 = dsIR_050._760_050;
            ds760_050._760_050Row dr050;
            DataRow[] dataRows050; 
            _PrepareConditionSon(dsIR_050._760_050.TableName, out cond, out stMovKey);
            dsIR_050 = (ds760_050)_objDsContanier.Load(dsIR_050, dsIR_050._760_050.TableName, cond, stMovKey, out dataRows050, false);
            // A fresh 050 row is created on every call rather than reusing loaded rows, so each
            // source row adds its own child.
            dr050 = dsIR_050._760_050.New_760_050Row();
            dr050.ChiavePadreDic = _drAnagragrafica760.KeyDic;
            dr050.ChiavePadreCustom = "049";
            dr050.ChiaveCustom = "050";
            dr050.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
            dr050.Sys_NumDic = int.Parse(dr050.ChiavePadreDic);
            // AreaUpd is reset before the field assignments and tested after them, so the save
            // branch below runs only if something during these assignments sets it to true.
            dr050.AreaUpd = false; // Inizio del writes
            dr050.CodReg = drSource.X830_CodReg;
            dr050.Regione = _RetDatiRegione(dr050.CodReg);
            dr050.AgevTerr = drSource.X830_AgevTerr;
            // A rate that evaluates to zero leaves Aliquota and AliManuale at the new row's
            // defaults; any other value is copied and flagged as manual.
            if (Calcoli.Val(drSource.X830_Aliquota) != (decimal)0)
            {
                dr050.Aliquota = Calcoli.Val(drSource.X830_Aliquota);
                dr050.AliManuale = (short)Aliquota760.Manuale;
            }
            dr050.CredImposta = Calcoli.ValLong(drSource.X830_CredImposta.ToString());
            // Memo: per le conversioni non la riempio.
            if (!_bolFlagConversione) dr050.Eccedenza = Calcoli.ValLong(drSource.X830_Eccedenza.ToString());
            dr050.EcceDiCui = Calcoli.ValLong(drSource.X830_EcceDiCui.ToString());
            // Memo: per le conversioni non la riempio, tranne il caso in cui la conversione
            // avviene a partire dai dati di un file telematico.
            if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
            {
                dr050.TotAccDovuti = Calcoli.ValLong(drSource.X830_TotAccDovuti.ToString());
                dr050.TotAcc = Calcoli.ValLong(drSource.X830_TotAcc.ToString());
            }
            dr050.TotAccDiCui = Calcoli.ValLong(drSource.X830_TotAccDiCui.ToString());
            dr050.VersF24 = Calcoli.ValLong(drSource.X830_VersF24.ToString());
            dr050.VersInTeso = Calcoli.ValLong(drSource.X830_VersInTeso.ToString());
            dr050.EcceVerSaldo = Calcoli.ValLong(drSource.X830_EcceVerSaldo.ToString());

            // Controllo se l'area è stata aggiornata, per aggiornare i dataset
            if (dr050.AreaUpd)
            {
                // The child is added before the parent. The 049 parent is added only when it was
                // created here, and it is marked AreaUpd and Calc_Q.Calcolata first.
                if (dr050.RowState == DataRowState.Detached) dsIR_050._760_050.Add_760_050Row(dr050);
                if (dr049.RowState == DataRowState.Detached)
                {
                    dr049.AreaUpd = true;
                    dr049.Calc_Q = (short)Calc_Q.Calcolata;
                    dsIR_049._760_049.Add_760_049Row(dr049);
                }
                // These flags and the declaration type copy happen only when the child row carried
                // data, and they are set before _WriteChkListContab runs.
                _drQuadriCompilati760.E_RichIE = "X";
                _drQuadriCompilati760.CompRedditi = "X";
                _drQuadriCompilati760.Ricalcola760 = "X";
                _shrmTipoDich_Irap = _shrTipoDichiarazione;
                _WriteChkListContab();
            }

            // Serve a completare gli altri campi
            _WriteDataChkListContab();
        }

        /// <summary>
        /// Follows the same flow as the 050 write, but the 135 parent is chosen per CodFisFunz, so
        /// one declaration can hold several 135 rows, each with its own 281 children.
        /// </summary>
        private void _IRAP_Sez3_Funz(DataRow dr)
        {
            dsTmpTraSC.X830IRPubbRow drSource = (dsTmpTraSC.X830IRPubbRow)dr;
            dsTmpTraSC.X830IRPubbDataTable dtSource = _dsTmpTraSC.X830IRPubb;

            // ROW 135 [PADRE]
            Conditions cond;
            string stMovKey;
            ds760_135 ds135 = new ds760_135();
            ds760_135._760_135DataTable dt135 = ds135._760_135;
            ds760_135._760_135Row dr135;
            DataRow[] dataRows135;
            _PrepareCondition(ds135._760_135.TableName, out cond, out stMovKey);
            ds135 = (ds760_135)_objDsContanier.Load(ds135, ds135._760_135.TableName, cond, stMovKey, out dataRows135, true);
            if (dataRows135 != null && dataRows135.Length > 0)
            {
                // Select searches the whole 760_135 table, not only dataRows135, for a row with
                // the same CodFisFunz. A match is reused; otherwise a detached parent is built
                // with the next ChiaveMov.
                DataRow[] drTemp = ds135._760_135.Select("CodFisFunz='" + drSource.X830_CodFisFunz + "'");
                if (drTemp != null && drTemp.Length > 0) dr135 = (ds760_135._760_135Row)drTemp[0];
                else dr135 = _RetIRPadreNewRow(ds135, drSource.X830_CodFisFunz);
            }
            else dr135 = _RetIRPadreNewRow(ds135, drSource.X830_CodFisFunz);

            // ROW 281 [FIGLIO]
            ds760_281 ds281 = new ds760_281();
            ds760_281._760_281DataTable dt281 = ds281._760_281;
            ds760_281._760_281Row dr281;
            DataRow[] dataRows281;
            _PrepareConditionSon(ds281._760_281.TableName, out cond, out stMovKey);
            ds281 = (ds760_281)_objDsContanier.Load(ds281, ds281._760_281.TableName, cond, stMovKey, out dataRows281, false);
            dr281 = ds281._760_281.New_760_281Row();
            dr281.ChiavePadreDic = _drAnagragrafica760.KeyDic;
            dr281.ChiavePadreCustom = "135";
            // ChiavePadreMov ties the child to the chosen parent; for a new parent this is the key
            // assigned in _RetIRPadreNewRow.
            dr281.ChiavePadreMov = dr135.ChiaveMov;
            dr281.ChiaveCustom = "281";
            dr281.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
            dr281.Sys_NumDic = int.Parse(dr281.ChiavePadreDic);
            dr281.AreaUpd = false; // Inizio del writes
            dr281.CodReg = drSource.X830_CodReg;
            dr281.Regione = _RetDatiRegione(dr281.CodReg);
            // Unlike the 050 write, the advance totals are copied here without checking the
            // conversion flags.
            dr281.TotAccDovuti = Calcoli.ValLong(drSource.X830_TotAccDovuti.ToString());
            dr281.TotAcc = Calcoli.ValLong(drSource.X830_TotAcc.ToString());
            dr281.TotAccDiCui = Calcoli.ValLong(drSource.X830_TotAccDiCui.ToString());
            dr281.VersF24 = Calcoli.ValLong(drSource.X830_VersF24.ToString());
            dr281.VersInTeso = Calcoli.ValLong(drSource.X830_VersInTeso.ToString());
            dr281.EcceVerSaldo = Calcoli.ValLong(drSource.X830_EcceVerSaldo.ToString());

            // Controllo se l'area è stata aggiornata, per aggiornare i dataset
            if (dr281.AreaUpd)
            {
                if (dr281.RowState == DataRowState.Detached) ds281._760_281.Add_760_281Row(dr281);
                // Only a parent created in this call is added; a reused 135 row is already in the
                // table.
                if (dr135.RowState == DataRowState.Detached)
                {
                    dr135.AreaUpd = true;
                    ds135._760_135.Add_760_135Row(dr135);
                }
                _drQuadriCompilati760.E_RichIE = "X";
                _drQuadriCompilati760.CompRedditi = "X";
                _drQuadriCompilati760.Ricalcola760 = "X";
                _shrmTipoDich_Irap = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
           
            // Serve a completare gli altri campi
            _WriteDataChkListContab();
        }

        /// <summary>
        /// Builds, without adding it to the table, a new 135 row for one CodFisFunz. ChiaveMov is
        /// numbered from the rows matching this declaration key and archive.
        /// </summary>
        private ds760_135._760_135Row _RetIRPadreNewRow(ds760_135 ds135, string x830_CodFisFunz)
        {
            ds760_135._760_135Row dr135 = ds135._760_135.New_760_135Row();
            dr135.ChiavePadre = _drAnagragrafica760.KeyDic;
            dr135.ChiaveCustom = "135";
            string filter = string.Format("ChiavePadre='{0}' AND Sys_NumArc='{1}'", _drAnagragrafica760.KeyDic, _drAnagragrafica760.Sys_NumArc);
            long lastKey = Utils.LastKeyMovFilter(ds135, filter, ds135._760_135.ChiaveMovColumn.ColumnName);
            // The returned last key is incremented and padded to four digits: if LastKeyMovFilter
            // returns 7, ChiaveMov becomes "0008".
            dr135.ChiaveMov = string.Format("{0:D4}", ++lastKey); // PRIMO 
            dr135.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
            dr135.Sys_NumDic = int.Parse(dr135.ChiavePadre);
            dr135.CodFisFunz = x830_CodFisFunz;

            return dr135;
        }

        /// <summary>
        /// Reports whether the IRAP quadro is closed: false when no 040 row is loaded, otherwise
        /// true only when the first row's QuadroChiuso is exactly "X".
        /// </summary>
        private bool _QuadroChiusoIrap()
        {
            Conditions cond;
            string stMovKey;
            ds760_040 objDs040 = new ds760_040();
            ds760_040._760_040DataTable dt040 = objDs040._760_040;
            DataRow[] dataRows040;
            _PrepareCondition(objDs040._760_040.TableName, out cond, out stMovKey);
            objDs040 = (ds760_040)_objDsContanier.Load(objDs040, objDs040._760_040.TableName, cond, stMovKey, out dataRows040, true);
            if (dataRows040 == null || dataRows040.Length == 0) return false;
            else return ((ds760_040._760_040Row)dataRows040[0]).QuadroChiuso == "X";
        }
        
        /// <summary>
        /// Adds one GEIE row 290 under the 040 parent. If the loaded 040 row is closed, nothing is
        /// written and _intFlagQuadroChiuso records that GEIE data cannot be transferred.
        /// </summary>
        private void _QuaISGeie(DataRow dr)
        {
            dsTmpTraSC.X832ISQuaRow drSource = (dsTmpTraSC.X832ISQuaRow)dr;
            dsTmpTraSC.X832ISQuaDataTable dtSource = _dsTmpTraSC.X832ISQua;

            Conditions cond;
            string stMovKey;
            ds760_040 objDs040 = new ds760_040();
            ds760_040._760_040DataTable dt040 = objDs040._760_040;
            ds760_040._760_040Row dr040;
            DataRow[] dataRows040;
            _PrepareCondition(objDs040._760_040.TableName, out cond, out stMovKey);
            objDs040 = (ds760_040)_objDsContanier.Load(objDs040, objDs040._760_040.TableName, cond, stMovKey, out dataRows040, true);
            if (dataRows040 == null || dataRows040.Length == 0) 
            {
                // A missing 040 parent is built detached, as for 049, and is added only if row 290
                // gets data.
                dr040 = objDs040._760_040.New_760_040Row();
                dr040.ChiavePadre = _drAnagragrafica760.KeyDic;
                dr040.ChiaveCustom = "040";
                dr040.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                dr040.Sys_NumDic = int.Parse(dr040.ChiavePadre);
                dr040.AreaUpd = false; // Non far partire l'update della 040
            }
            else dr040 = (ds760_040._760_040Row)dataRows040[0];
            if (dr040.QuadroChiuso == "X")
            {
                // Per settarlo come: 'Dati GEIE non trasferibili nella Sez.II'
                _intFlagQuadroChiuso = (int)Dich760QuadroChiusoIrap.TrasfGEIENonPossibile;
            }
            else
            {
                // ROW 290
                ds760_290 objDs290 = new ds760_290();
                ds760_290._760_290DataTable dt290 = objDs290._760_290;
                ds760_290._760_290Row dr290;
                DataRow[] dataRows290;
                _PrepareConditionSon(objDs290._760_290.TableName, out cond, out stMovKey);
                objDs290 = (ds760_290)_objDsContanier.Load(objDs290, objDs290._760_290.TableName, cond, stMovKey, out dataRows290, false);
                dr290 = objDs290._760_290.New_760_290Row();
                dr290.ChiavePadreDic = _drAnagragrafica760.KeyDic;
                dr290.ChiavePadreCustom = "040";
                dr290.ChiaveCustom = "290";
                // Keys for 290 are counted on ChiavePadreDic plus archive, whereas the 135
                // numbering filters on ChiavePadre.
                string filter = string.Format("ChiavePadreDic='{0}' AND Sys_NumArc='{1}'", _drAnagragrafica760.KeyDic, _drAnagragrafica760.Sys_NumArc);
                Int64 lastKey = Utils.LastKeyMovFilter(objDs290, filter, objDs290._760_290.ChiaveMovColumn.ColumnName);
                dr290.ChiaveMov = string.Format("{0:D4}", ++lastKey); // PRIMO 
                dr290.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                dr290.Sys_NumDic = int.Parse(dr290.ChiavePadreDic);
                dr290.AreaUpd = false; // Inizio del writes
                dr290.CodFis = drSource.X832_CodFiscale;
                dr290.GEIE = Calcoli.ValLong(drSource.X832_GEIE.ToString());

                // Controllo se l'area è stata aggiornata, per aggiornare i dataset
                if (dr290.AreaUpd)
                {
                    // Provenienza is set only inside the save branch, after the AreaUpd test, so
                    // it is never the assignment that turns AreaUpd on.
                    dr290.Provenienza = (short)ProvenienzaImporti760.ValoriIrap;
                    if (dr290.RowState == DataRowState.Detached) objDs290._760_290.Add_760_290Row(dr290);
                    if (dr040.RowState == DataRowState.Detached)
                    {
                        dr040.AreaUpd = true;
                        // A newly created 040 parent is added with TipoIns set to Manuale.
                        dr040.TipoIns = (short)Add760.Manuale;
                        objDs040._760_040.Add_760_040Row(dr040);
                    }
                    // Non-Ente subjects get S_RichIC marked; every other SocEnte value gets
                    // E_RichIE.
                    if (_drAnagragrafica760.SocEnte == (int)Quadro760.NON_Ente) _drQuadriCompilati760.S_RichIC = "X";
                    else _drQuadriCompilati760.E_RichIE = "X"; // x Conversioni di Imprese
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich_Irap = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
            }
        }

        /// <summary>
        /// Copies the IS amounts straight onto the 040 row itself, either loaded or built by
        /// _RetNewRigoIrap, unless that row is closed.
        /// </summary>
        private void _QuaIS_SD(DataRow dr)
        {
            dsTmpTraSC.X835ISExpRow drSource = (dsTmpTraSC.X835ISExpRow)dr;
            dsTmpTraSC.X835ISExpDataTable dtSource = _dsTmpTraSC.X835ISExp;

            // ROW 040
            Conditions cond;
            string stMovKey;
            ds760_040 objDs040 = new ds760_040();
            ds760_040._760_040DataTable dt049 = objDs040._760_040;
            ds760_040._760_040Row dr040;
            DataRow[] dataRows040;
            _PrepareCondition(objDs040._760_040.TableName, out cond, out stMovKey);
            objDs040 = (ds760_040)_objDsContanier.Load(objDs040, objDs040._760_040.TableName, cond, stMovKey, out dataRows040, true);
            // A row from _RetNewRigoIrap is attached only if AreaUpd turns true below.
            if (dataRows040 == null || dataRows040.Length == 0) dr040 = _RetNewRigoIrap(objDs040); 
            else dr040 = (ds760_040._760_040Row)dataRows040[0];
            // MEMO!!!! Rowlevel Forza quadro integrale
            if (dr040.QuadroChiuso == "X")
            {
                // Per settarlo come: 'Dati non trasferibili '
                _intFlagQuadroChiuso = (int)Dich760QuadroChiusoIrap.TrasfEnte760FormaIntNonPossibile;
            }
            else
            {
                // Per l'esterovestizione gestione speciale
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { dr040 });
                // The event handler is registered on dr040 and the shadow is created before any
                // field is assigned. Both are undone at the end of this branch, so they cover
                // every assignment from IS1c2 to IS11c2 and both check-list writes.
                _objTrasferimentiEventHandler.ColorId.CreateShadow();

                dr040.IS1c2 = Calcoli.ValLong(drSource.X835_IS1c2.ToString());
                // IS4DiCui is copied only for Ente subjects, while IS4DiCuiAdd and the other
                // amounts are copied for all.
                if (_drAnagragrafica760.SocEnte == (int)Quadro760.Ente) dr040.IS4DiCui = Calcoli.ValLong(drSource.X835_IS4DiCui.ToString());
                dr040.IS4DiCuiAdd = Calcoli.ValLong(drSource.X835_IS4DiCuiAdd.ToString());
                dr040.IS4c3 = Calcoli.ValLong(drSource.X835_IS4c3.ToString());
                dr040.IS5c2 = Calcoli.ValLong(drSource.X835_IS5c2.ToString());
                dr040.LavStag = Calcoli.ValLong(drSource.X835_LavStag.ToString());
                dr040.DedCosRes = Calcoli.ValLong(drSource.X835_DedCosRes.ToString());
                dr040.IS9 = Calcoli.ValLong(drSource.X835_IS9.ToString());
                dr040.IS11c2 = Calcoli.ValLong(drSource.X835_IS11c2.ToString());

                // Controllo se l'area è stata aggiornata, per aggiornare i dataset
                if (dr040.AreaUpd)
                {
                    // The row is attached only if it is still detached, so a loaded 040 row is not
                    // added twice.
                    if (dr040.RowState == DataRowState.Detached) objDs040._760_040.Add_760_040Row(dr040);
                    // ControllaForzaturaQuadro receives the row's ForzaQuadro and the dataset
                    // after the row has been attached.
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr040.ForzaQuadro, objDs040);
                    if (_drAnagragrafica760.SocEnte == (int)Quadro760.NON_Ente) _drQuadriCompilati760.S_RichIC = "X";
                    else _drQuadriCompilati760.E_RichIE = "X"; // x Conversioni di Imprese
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich_Irap = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }

                // Serve a completare gli altri campi
                _WriteDataChkListContab();

                // CloseShadow comes before RemoveEventHandler, the reverse of the setup order, and
                // both run whether or not AreaUpd was set.
                _objTrasferimentiEventHandler.ColorId.CloseShadow();
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { dr040 });
            }
        }
    }
}
