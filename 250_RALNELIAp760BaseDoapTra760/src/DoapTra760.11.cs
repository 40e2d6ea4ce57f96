/*
 * Moves the advance and credit amounts of one imported X823 row into the return sections kept by
 * the partial class DoapTra760. Each target section is fetched through _PrepareCondition and
 * _objDsContanier.Load. The method either reuses the first row that matches or builds a new one
 * keyed from _drAnagragrafica760, so that registry row and _drQuadriCompilati760 must be loaded
 * before it runs. SocEnte, CompTrust, EntiPubblici, TipoSocTrasp and TipoSocCons decide which
 * sections are touched. Each saved section sets its request and recalculation flags on
 * _drQuadriCompilati760 and calls _WriteChkListContab, and _WriteDataChkListContab runs once at
 * the end.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.p760.Base.Serv_Persistenza;
using RALNELIA.p760.Base.Serv_PerSysTracont;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        /// <summary>
        /// Propagazione dati relativi al Quadro ACC X823 fra quadri di destinazione.
        /// </summary>
        /// <param name="dr">Riga del quadro X823</param>
        private void _QuadroAcc(DataRow dr)
        {
            // Propagates one imported X823 row into the return sections that match the taxpayer.
            // SocEnte == 1 selects the first set of sections, and any other value selects the
            // second. Each section follows the same cycle: load or create bridator row, attach the
            // handler, copy values, save only if AreaUpd ended up true, then detach the handler.
            Bridator.p760.Base.Serv_Persistenza.ds760_040._760_040Row dr760_040Row;
            // There is one typed row variable per target section. Before any field is written,
            // each one holds either a newly built row or the first loaded match.
            Bridator.p760.Base.Serv_Persistenza.ds760_023._760_023Row dr760_023Row;
            Bridator.p760.Base.Serv_Persistenza.ds760_027._760_027Row dr760_027Row;
            Bridator.p760.Base.Serv_Persistenza.ds760_062._760_062Row dr760_062Row;
            Bridator.p760.Base.Serv_Persistenza.ds760_063._760_063Row dr760_063Row;
            Bridator.p760.Base.Serv_Persistenza.ds760_109._760_109Row dr760_109Row;
            Bridator.p760.Base.Serv_Persistenza.ds760_140._760_140Row dr760_140Row;
            Bridator.p760.Base.Serv_Persistenza.ds760_029._760_029Row dr760_029Row;
            Bridator.p760.Base.Serv_Persistenza.ds760_122._760_122Row dr760_122Row;
            Bridator.p760.Base.Serv_Persistenza.ds760_168._760_168Row dr760_168Row;
            Bridator.p760.Base.Serv_Persistenza.ds760_039._760_039Row dr760_039Row;
            Bridator.p760.Base.Serv_Persistenza.ds760_017._760_017Row dr760_017Row;
            // drTrovate is shared by every Load call below, so at any point it holds only the
            // matches of the section being processed.
            DataRow[] drTrovate;
            // The cast throws InvalidCastException unless dr really is an X823RNAccRow from
            // dsTmpTraSC. Every value copied below is read through drX823.
            dsTmpTraSC.X823RNAccRow drX823 = (RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X823RNAccRow)dr;
            dsTmpTraSC.X823RNAccDataTable tX823table = _dsTmpTraSC.X823RNAcc;
            // enCondition and strFilter are out parameters. _PrepareCondition refills them for
            // each section's table name just before that section's Load.
            Conditions enCondition;
            string strFilter;

            // The first branch works through 140 (trust only), 027, 063, 040 (unless EntiPubblici
            // is "X"), 023, 062 and 109, in that order. The else branch first chooses at most one
            // of 122, 168 or 140, then always does 029, 039, 040, 023 and 017.
            if (_drAnagragrafica760.SocEnte == 1)
            {
                // In the trust case the advance and credit amounts go into 140. That is why the
                // 027 block further down skips bridator N fields when CompTrust is 2, so the same
                // amounts are not written twice.
                if (_drQuadriCompilati760.CompTrust == 2)
                {
                    // Compilo il 760/140
                    var dsVar760_140 = new ds760_140();
                    var row140 = dsVar760_140._760_140;
                    // The condition and filter come from the table name alone, so each section
                    // looks up rows in its own table for the current declaration.
                    _PrepareCondition(dsVar760_140._760_140.TableName, out enCondition, out strFilter);
                    // Load hands back the dataset now holding the section's data, and the cast
                    // reassigns it. Later Add and ControllaForzaturaQuadro calls therefore work on
                    // the loaded dataset, while drTrovate receives the rows that matched.
                    dsVar760_140 = (ds760_140)_objDsContanier.Load(dsVar760_140, dsVar760_140._760_140.TableName, enCondition, strFilter, out drTrovate, true);
                    // A null result and an empty array are treated alike, and both lead to a fresh
                    // row. When several rows match, only the first one is used and the others are
                    // left as loaded.
                    if (drTrovate == null || drTrovate.Length == 0)
                    {
                        // The new row is Detached and not yet part of the table. It joins the
                        // table only inside the AreaUpd block further down.
                        dr760_140Row = dsVar760_140._760_140.New_760_140Row();
                        dr760_140Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                        dr760_140Row.ChiaveCustom = "140";
                        dr760_140Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                        // int.Parse needs ChiavePadre to be a plain integer string. A key of
                        // "1042" gives Sys_NumDic 1042, but an empty or non-numeric key throws
                        // FormatException out of this method, and any section already added
                        // earlier stays added.
                        dr760_140Row.Sys_NumDic = int.Parse(dr760_140Row.ChiavePadre);
                        // With AreaUpd starting at false, the AreaUpd test below passes for a new
                        // row only if the flag changes while the fields are being assigned.
                        // Otherwise the new row is simply dropped.
                        dr760_140Row.AreaUpd = false;
                    }
                    else
                    {
                        // AreaUpd is not reset on a loaded row, so the stored value of an existing
                        // row carries straight into the test below.
                        dr760_140Row = (ds760_140._760_140Row)drTrovate[0];
                    }

                    // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                    _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_140Row);
                    // The two advance amounts are added before RndEuro, so the rounding is applied
                    // once to the sum. For example, 120.40 plus 80.35 is passed as 200.75.
                    dr760_140Row.PN9_E_AltriImp = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.RndEuro(drX823.X823_RN_ImpVer_1 + drX823.X823_RN_ImpVer_2);
                    // PN12 is written only when X823_TraCre is false. ValLong receives the string
                    // form of the third ImpVer amount and returns the long stored in PN12.
                    if (!drX823.X823_TraCre) dr760_140Row.PN12 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_ImpVer_3.ToString());

                    // The section is saved and flagged only here. When AreaUpd is false, the
                    // loaded or new row is left as it is and no checklist entry is written for
                    // this section.
                    if (dr760_140Row.AreaUpd)
                    {
                        // Only a detached (newly built) row is added. An existing row is already
                        // in bridator table, and adding it again would throw.
                        if (dr760_140Row.RowState == DataRowState.Detached)
                            dsVar760_140._760_140.Add_760_140Row(dr760_140Row);
                        // ControllaForzaturaQuadro receives the row's ForzaDati value together
                        // with the whole dataset, after the row has joined that dataset.
                        _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_140Row.ForzaDati, dsVar760_140);

                        // The "X" marks go on the shared _drQuadriCompilati760 row and stay set
                        // while the later sections run.
                        _drQuadriCompilati760.E_RichPN = "X";
                        _drQuadriCompilati760.Ricalcola760 = "X";
                        // _shrmTipoDich is copied from _shrTipoDichiarazione before
                        // _WriteChkListContab runs, so the value is already in place when that
                        // call starts.
                        _shrmTipoDich = _shrTipoDichiarazione;
                        _WriteChkListContab();
                    }
                    // Removal comes after the AreaUpd block whichever way the test went, so no
                    // handler stays attached to a row once its section ends.
                    _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_140Row);                    
                }                                             

                // Section 027 is processed in the first branch whatever CompTrust holds. Only its
                // N fields depend on CompTrust.
                var dsVar760_027 = new ds760_027();
                var row027 = dsVar760_027._760_027;
                _PrepareCondition(dsVar760_027._760_027.TableName, out enCondition, out strFilter);
                dsVar760_027 = (ds760_027)_objDsContanier.Load(dsVar760_027, dsVar760_027._760_027.TableName, enCondition, strFilter, out drTrovate, true);
                if (drTrovate == null || drTrovate.Length == 0)
                {
                    // The new 027 row gets the same keys as every other section: KeyDic as parent
                    // key, its own three-digit custom key, and the archive number.
                    dr760_027Row = dsVar760_027._760_027.New_760_027Row();
                    dr760_027Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr760_027Row.ChiaveCustom = "027";
                    dr760_027Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr760_027Row.Sys_NumDic = int.Parse(dr760_027Row.ChiavePadre);
                    dr760_027Row.AreaUpd = false;
                }
                else
                {
                    // The cast assumes the first match belongs to the 027 typed table loaded just
                    // above.
                    dr760_027Row = (ds760_027._760_027Row)drTrovate[0];
                }

                // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_027Row);

                if (_drQuadriCompilati760.CompTrust != 2)
                {
                    // N31 takes the third RN amount only when the credit is not flagged by
                    // X823_TraCre.
                    if (!drX823.X823_TraCre) dr760_027Row.N31 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_ImpVer_3.ToString());
                    // When X823_TraAcc is true, both the due advances and their paid copies are
                    // skipped, while the credit field above may still be written.
                    if (!drX823.X823_TraAcc)
                    {
                        dr760_027Row.N33IAccDov = drX823.X823_RN_ImpVer_1;
                        dr760_027Row.N33IIAccDov = drX823.X823_RN_ImpVer_2;
                        // _bolFlagDaFileTelem copies the due amounts into the paid fields as well.
                        // With ImpVer_1 at 500 and ImpVer_2 at 300, N33IAccDov and N33IAccVer both
                        // become 500, and N33IIAccDov and N33IIAccVer both become 300.
                        if (_bolFlagDaFileTelem)
                        {
                            dr760_027Row.N33IAccVer = drX823.X823_RN_ImpVer_1;
                            dr760_027Row.N33IIAccVer = drX823.X823_RN_ImpVer_2;
                        }
                    }
                }

                // The Q62 writes sit outside the CompTrust check, so they also run for trusts.
                // Q62EccF24 goes through ValLong, while the Q62 advances below are assigned
                // directly without conversion.
                if (!drX823.X823_TraCre) dr760_027Row.Q62EccF24 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_Q62EccF24.ToString());
                if (!drX823.X823_TraAcc)
                {
                    dr760_027Row.Q62IAccDov = drX823.X823_Q62IAccDov;
                    dr760_027Row.Q62IIAccDov = drX823.X823_Q62IIAccDov;
                    if (_bolFlagDaFileTelem)
                    {
                        dr760_027Row.Q62IAccVer = drX823.X823_Q62IAccDov;
                        dr760_027Row.Q62IIAccVer = drX823.X823_Q62IIAccDov;
                    }
                }

                if (dr760_027Row.AreaUpd)
                {
                    // TipoIns is set to 2 on every saved 027 row, new or existing, before the row
                    // is added. The 040 section sets it only on new rows.
                    dr760_027Row.TipoIns = 2;
                    if (dr760_027Row.RowState == DataRowState.Detached)
                        dsVar760_027._760_027.Add_760_027Row(dr760_027Row);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_027Row.ForzaDati, dsVar760_027);

                    // Besides Ricalcola760, section 027 marks E_RichN and CompRedditi.
                    _drQuadriCompilati760.E_RichN = "X";
                    _drQuadriCompilati760.CompRedditi = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                // After this point the 027 row is left in whatever state the AreaUpd block gave
                // it.
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_027Row);

                // Compilo il 760/63
                var dsVar760_063 = new ds760_063();
                var row063 = dsVar760_063._760_063;
                _PrepareCondition(dsVar760_063._760_063.TableName, out enCondition, out strFilter);
                dsVar760_063 = (ds760_063)_objDsContanier.Load(dsVar760_063, dsVar760_063._760_063.TableName, enCondition, strFilter, out drTrovate, true);
                if (drTrovate == null || drTrovate.Length == 0)
                {
                    dr760_063Row = dsVar760_063._760_063.New_760_063Row();
                    dr760_063Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr760_063Row.ChiaveCustom = "063";
                    dr760_063Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr760_063Row.Sys_NumDic = int.Parse(dr760_063Row.ChiavePadre);
                    dr760_063Row.AreaUpd = false;
                }
                else
                {
                    dr760_063Row = (ds760_063._760_063Row)drTrovate[0];
                }

                // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_063Row);

                // All three RidAcc values move only when X823_TraAcc is false. Nothing in 063
                // depends on X823_TraCre, so with the advances flagged this section receives no
                // data.
                if (!drX823.X823_TraAcc)
                {
                    // The three RidAcc values go in order to S16Reddcompl, S16ImpRid and
                    // S16AccRid, each converted through its string form by ValLong.
                    dr760_063Row.S16Reddcompl = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_RidAcc_1.ToString());
                    dr760_063Row.S16ImpRid = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_RidAcc_2.ToString());
                    dr760_063Row.S16AccRid = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_RidAcc_3.ToString());
                }

                if (dr760_063Row.AreaUpd)
                {
                    if (dr760_063Row.RowState == DataRowState.Detached)
                        dsVar760_063._760_063.Add_760_063Row(dr760_063Row);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_063Row.ForzaDati, dsVar760_063);

                    // Section 063 marks E_RichProOneri and CompRedditi besides Ricalcola760.
                    _drQuadriCompilati760.E_RichProOneri = "X";
                    _drQuadriCompilati760.CompRedditi = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_063Row);

                // Compilo il 760/40 se soggetto a IRAP
                if (_drAnagragrafica760.EntiPubblici != "X")
                {
                    var dsVar760_040 = new ds760_040();
                    var row040 = dsVar760_040._760_040;
                    _PrepareCondition(dsVar760_040._760_040.TableName, out enCondition, out strFilter);
                    dsVar760_040 = (ds760_040)_objDsContanier.Load(dsVar760_040, dsVar760_040._760_040.TableName, enCondition, strFilter, out drTrovate, true);
                    if (drTrovate == null || drTrovate.Length == 0)
                    {
                        dr760_040Row = dsVar760_040._760_040.New_760_040Row();
                        dr760_040Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                        dr760_040Row.ChiaveCustom = "040";
                        dr760_040Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                        dr760_040Row.Sys_NumDic = int.Parse(dr760_040Row.ChiavePadre);
                        dr760_040Row.AreaUpd = false;
                    }
                    else
                    {
                        dr760_040Row = (ds760_040._760_040Row)drTrovate[0];
                    }

                    // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                    _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_040Row);

                    // IR24 takes the third IQ amount rather than the RN amount used by 027 and
                    // 140.
                    if (!drX823.X823_TraCre) dr760_040Row.IR24 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_IQ_ImpVer_3.ToString());
                    if (!drX823.X823_TraAcc)
                    {
                        dr760_040Row.IAccDovIR = drX823.X823_IQ_ImpVer_1;
                        dr760_040Row.IIAccDovIR = drX823.X823_IQ_ImpVer_2;
                        if (_bolFlagDaFileTelem)
                        {
                            dr760_040Row.IAccVerIR = drX823.X823_IQ_ImpVer_1;
                            dr760_040Row.IIAccVerIR = drX823.X823_IQ_ImpVer_2;
                        }
                        // The AltReg fields sit inside the TraAcc check, so the reduced-advance
                        // values move together with the advances or not at all.
                        dr760_040Row.AltRegImposta = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_IQ_RidAcc_1.ToString());
                        dr760_040Row.AltRegTotImpo = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_IQ_RidAcc_2.ToString());
                        dr760_040Row.AltRegAccoRid = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_IQ_RidAcc_3.ToString());
                    }

                    if (dr760_040Row.AreaUpd)
                    {
                        // In this section TipoIns is set only on a new row, before it is added. An
                        // existing 040 row keeps its stored TipoIns.
                        if (dr760_040Row.RowState == DataRowState.Detached)
                        {
                            dr760_040Row.TipoIns = 2;
                            dsVar760_040._760_040.Add_760_040Row(dr760_040Row);
                        }
                        // Section 040 passes ForzaQuadro rather than ForzaDati to
                        // ControllaForzaturaQuadro.
                        _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_040Row.ForzaQuadro, dsVar760_040);

                        _drQuadriCompilati760.E_RichIE = "X";
                        _drQuadriCompilati760.Ricalcola760 = "X";
                        
                        // The IRAP section sets _shrmTipoDich_Irap and leaves _shrmTipoDich as the
                        // earlier sections left it.
                        _shrmTipoDich_Irap = _shrTipoDichiarazione;
                        _WriteChkListContab();
                    }
                    _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_040Row);
                }


                // Compilo il 760/23
                var dsVar760_023 = new ds760_023();
                var row023 = dsVar760_023._760_023;
                _PrepareCondition(dsVar760_023._760_023.TableName, out enCondition, out strFilter);
                dsVar760_023 = (ds760_023)_objDsContanier.Load(dsVar760_023, dsVar760_023._760_023.TableName, enCondition, strFilter, out drTrovate, true);
                if (drTrovate == null || drTrovate.Length == 0)
                {
                    dr760_023Row = dsVar760_023._760_023.New_760_023Row();
                    dr760_023Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr760_023Row.ChiaveCustom = "023";
                    dr760_023Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr760_023Row.Sys_NumDic = int.Parse(dr760_023Row.ChiavePadre);
                    dr760_023Row.AreaUpd = false;
                }
                else
                {
                    dr760_023Row = (ds760_023._760_023Row)drTrovate[0];
                }

                // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_023Row);

                // In this branch, section 023 fills only the Q49 group. The else branch also fills
                // Q48.
                if (!drX823.X823_TraCre) dr760_023Row.Q49EccF24 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_Q49EccF24.ToString());
                if (!drX823.X823_TraAcc)
                {
                    dr760_023Row.Q49IAccdovuto = drX823.X823_Q49IAccdovuto;
                    dr760_023Row.Q49IIAccdovuto = drX823.X823_Q49IIAccdovuto;
                    if (_bolFlagDaFileTelem)
                    {
                        dr760_023Row.Q49IAccver = drX823.X823_Q49IAccdovuto;
                        dr760_023Row.Q49IIAccver = drX823.X823_Q49IIAccdovuto;
                    }
                }

                if (dr760_023Row.AreaUpd)
                {
                    if (dr760_023Row.RowState == DataRowState.Detached)
                        dsVar760_023._760_023.Add_760_023Row(dr760_023Row);
                    // Like 040, section 023 passes ForzaQuadro to the override check.
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_023Row.ForzaQuadro, dsVar760_023);

                    // A saved 023 row marks E_RichQ and Ricalcola760 only, not CompRedditi.
                    _drQuadriCompilati760.E_RichQ = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_023Row);

                // Compilo il 760/62
                var dsVar760_062 = new ds760_062();
                var row062 = dsVar760_062._760_062;
                _PrepareCondition(dsVar760_062._760_062.TableName, out enCondition, out strFilter);
                dsVar760_062 = (ds760_062)_objDsContanier.Load(dsVar760_062, dsVar760_062._760_062.TableName, enCondition, strFilter, out drTrovate, true);
                if (drTrovate == null || drTrovate.Length == 0)
                {
                    dr760_062Row = dsVar760_062._760_062.New_760_062Row();
                    dr760_062Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr760_062Row.ChiaveCustom = "062";
                    dr760_062Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr760_062Row.Sys_NumDic = int.Parse(dr760_062Row.ChiavePadre);
                    dr760_062Row.AreaUpd = false;
                }
                else
                {
                    dr760_062Row = (ds760_062._760_062Row)drTrovate[0];
                }

                // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_062Row);

                // Section 062 reads the RM values, and M10EccComp takes X823_RM_EccF24 through
                // ValLong.
                if (!drX823.X823_TraCre) dr760_062Row.M10EccComp = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RM_EccF24.ToString());
                if (!drX823.X823_TraAcc)
                {
                    // The two RM advances are assigned directly, and the paid copies below follow
                    // the same _bolFlagDaFileTelem rule as the other sections.
                    dr760_062Row.M10IAccDov = drX823.X823_RM_IAccdovuto;
                    dr760_062Row.M10IIAccDov = drX823.X823_RM_IIAccdovuto;
                    if (_bolFlagDaFileTelem)
                    {
                        dr760_062Row.M10IAccVer = drX823.X823_RM_IAccdovuto;
                        dr760_062Row.M10IIAccVer = drX823.X823_RM_IIAccdovuto;
                    }
                }

                if (dr760_062Row.AreaUpd)
                {
                    if (dr760_062Row.RowState == DataRowState.Detached)
                        dsVar760_062._760_062.Add_760_062Row(dr760_062Row);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_062Row.ForzaDati, dsVar760_062);

                    _drQuadriCompilati760.E_RichM = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_062Row);

                // Compilo il 760/109
                var dsVar760_109 = new ds760_109();
                var row109 = dsVar760_109._760_109;
                _PrepareCondition(dsVar760_109._760_109.TableName, out enCondition, out strFilter);
                dsVar760_109 = (ds760_109)_objDsContanier.Load(dsVar760_109, dsVar760_109._760_109.TableName, enCondition, strFilter, out drTrovate, true);
                if (drTrovate == null || drTrovate.Length == 0)
                {
                    dr760_109Row = dsVar760_109._760_109.New_760_109Row();
                    dr760_109Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr760_109Row.ChiaveCustom = "109";
                    dr760_109Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr760_109Row.Sys_NumDic = int.Parse(dr760_109Row.ChiavePadre);
                    dr760_109Row.AreaUpd = false;
                }
                else
                {
                    dr760_109Row = (ds760_109._760_109Row)drTrovate[0];
                }

                // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_109Row);

                // Section 109 has a single field, T103c1, guarded by X823_TraCre. X823_TraAcc
                // plays no part here.
                if (!drX823.X823_TraCre) dr760_109Row.T103c1 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_T103c1.ToString());
                if (dr760_109Row.AreaUpd)
                {
                    if (dr760_109Row.RowState == DataRowState.Detached)
                        dsVar760_109._760_109.Add_760_109Row(dr760_109Row);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_109Row.ForzaDati, dsVar760_109);

                    // E_RichT is marked only when T103c1 changed the row enough for AreaUpd to be
                    // true.
                    _drQuadriCompilati760.E_RichT = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_109Row);
            }
            else
            {
                // Attivare flag di trasporto
                Boolean blnFlagTrasporto = true;

                // Compilo i dati
                if (_drQuadriCompilati760.TipoSocTrasp == 1)
                {
                    // blocco flag trasporto
                    blnFlagTrasporto = false;

                    // Attivo il trasporto all'interno del 770
                    // Compilo il 770/122
                    var dsVar770_122 = new ds760_122();
                    // This block runs only when TipoSocTrasp is 1, and that check comes before
                    // TipoSocCons. A company with both set gets 122 and not 168, and in either
                    // case blnFlagTrasporto is false from here on.
                    var row122 = dsVar770_122._760_122;
                    _PrepareCondition(dsVar770_122._760_122.TableName, out enCondition, out strFilter);
                    dsVar770_122 = (ds760_122)_objDsContanier.Load(dsVar770_122, dsVar770_122._760_122.TableName, enCondition, strFilter, out drTrovate, true);
                    if (drTrovate == null || drTrovate.Length == 0)
                    {
                        dr760_122Row = dsVar770_122._760_122.New_760_122Row();
                        dr760_122Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                        dr760_122Row.ChiaveCustom = "122";
                        dr760_122Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                        dr760_122Row.Sys_NumDic = int.Parse(dr760_122Row.ChiavePadre);
                        dr760_122Row.AreaUpd = false;
                    }
                    else
                    {
                        dr760_122Row = (ds760_122._760_122Row)drTrovate[0];
                    }

                    // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                    _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_122Row);

                    // TN16AltriAcc receives the rounded sum of the first two RN advances under
                    // X823_TraAcc. TN6 takes the third amount under X823_TraCre.
                    if (!drX823.X823_TraAcc) dr760_122Row.TN16AltriAcc = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.RndEuro(drX823.X823_RN_ImpVer_1 + drX823.X823_RN_ImpVer_2);
                    if (!drX823.X823_TraCre) dr760_122Row.TN6 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_ImpVer_3.ToString());
                    if (dr760_122Row.AreaUpd)
                    {
                        if (dr760_122Row.RowState == DataRowState.Detached)
                            dsVar770_122._760_122.Add_760_122Row(dr760_122Row);
                        _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_122Row.ForzaDati, dsVar770_122);

                        // Section 122 marks S_RichTN and Ricalcola760 on the shared
                        // compiled-sections row.
                        _drQuadriCompilati760.S_RichTN = "X";
                        _drQuadriCompilati760.Ricalcola760 = "X";
                        _shrmTipoDich = _shrTipoDichiarazione;
                        _WriteChkListContab();
                    }
                    _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_122Row);
                }
                else if (_drQuadriCompilati760.TipoSocCons != 0)
                {
                    // blocco flag trasporto
                    blnFlagTrasporto = false;

                    // Compilo il 168
                    var dsVar770_168 = new ds760_168();
                    // Reached only when TipoSocTrasp is not 1 and TipoSocCons is any non-zero
                    // value. blnFlagTrasporto is false on this path as well.
                    var row168 = dsVar770_168._760_168;
                    _PrepareCondition(dsVar770_168._760_168.TableName, out enCondition, out strFilter);
                    dsVar770_168 = (ds760_168)_objDsContanier.Load(dsVar770_168, dsVar770_168._760_168.TableName, enCondition, strFilter, out drTrovate, true);
                    if (drTrovate == null || drTrovate.Length == 0)
                    {
                        dr760_168Row = dsVar770_168._760_168.New_760_168Row();
                        dr760_168Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                        dr760_168Row.ChiaveCustom = "168";
                        dr760_168Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                        dr760_168Row.Sys_NumDic = int.Parse(dr760_168Row.ChiavePadre);
                        dr760_168Row.AreaUpd = false;
                    }
                    else
                    {
                        dr760_168Row = (ds760_168._760_168Row)drTrovate[0];
                    }

                    // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                    _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_168Row);

                    // Section 168 takes the same RN values that 027 takes in the first branch: GN8
                    // gets the third amount and GN21 gets the two advances.
                    if (!drX823.X823_TraCre) dr760_168Row.GN8 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_ImpVer_3.ToString());
                    if (!drX823.X823_TraAcc)
                    {
                        dr760_168Row.GN21IAccDov = drX823.X823_RN_ImpVer_1;
                        dr760_168Row.GN21IIAccDov = drX823.X823_RN_ImpVer_2;
                        if (_bolFlagDaFileTelem)
                        {
                            dr760_168Row.GN21IAccVer = drX823.X823_RN_ImpVer_1;
                            dr760_168Row.GN21IIAccVer = drX823.X823_RN_ImpVer_2;
                        }
                    }

                    if (dr760_168Row.AreaUpd)
                    {
                        if (dr760_168Row.RowState == DataRowState.Detached)
                            dsVar770_168._760_168.Add_760_168Row(dr760_168Row);
                        _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_168Row.ForzaDati, dsVar770_168);

                        // A saved 168 row marks S_RichGN.
                        _drQuadriCompilati760.S_RichGN = "X";
                        _drQuadriCompilati760.Ricalcola760 = "X";
                        _shrmTipoDich = _shrTipoDichiarazione;
                        _WriteChkListContab();
                    }
                    _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_168Row);

                }
                else if (_drQuadriCompilati760.CompTrust == 2)
                {
                    // Compilo il 770/140
                    var dsVar770_140 = new ds760_140();
                    // Reached only when neither of the two blocks above applies and CompTrust is
                    // 2. blnFlagTrasporto stays true on this path, as it does when none of the
                    // three conditions hold.
                    var row140 = dsVar770_140._760_140;
                    _PrepareCondition(dsVar770_140._760_140.TableName, out enCondition, out strFilter);
                    dsVar770_140 = (ds760_140)_objDsContanier.Load(dsVar770_140, dsVar770_140._760_140.TableName, enCondition, strFilter, out drTrovate, true);
                    if (drTrovate == null || drTrovate.Length == 0)
                    {
                        dr760_140Row = dsVar770_140._760_140.New_760_140Row();
                        dr760_140Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                        dr760_140Row.ChiaveCustom = "140";
                        dr760_140Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                        dr760_140Row.Sys_NumDic = int.Parse(dr760_140Row.ChiavePadre);
                        dr760_140Row.AreaUpd = false;
                    }
                    else
                    {
                        dr760_140Row = (ds760_140._760_140Row)drTrovate[0];
                    }

                    // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                    _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_140Row);

                    // Here the advance sum goes into PN9_S_ImpVers under X823_TraAcc, whereas the
                    // first branch writes PN9_E_AltriImp.
                    if (!drX823.X823_TraAcc) dr760_140Row.PN9_S_ImpVers = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.RndEuro(drX823.X823_RN_ImpVer_1 + drX823.X823_RN_ImpVer_2);
                    if (!drX823.X823_TraCre) dr760_140Row.PN12 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_ImpVer_3.ToString());

                    if (dr760_140Row.AreaUpd)
                    {
                        if (dr760_140Row.RowState == DataRowState.Detached)
                            dsVar770_140._760_140.Add_760_140Row(dr760_140Row);
                        _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_140Row.ForzaDati, dsVar770_140);

                        // Section 140 reached from this branch marks S_RichPN, while the first
                        // branch marks E_RichPN for the same section.
                        _drQuadriCompilati760.S_RichPN = "X";
                        _drQuadriCompilati760.Ricalcola760 = "X";
                        _shrmTipoDich = _shrTipoDichiarazione;
                        _WriteChkListContab();
                    }
                    _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_140Row);
                }

                // Compilo il 770/29
                var dsVar760_029 = new ds760_029();
                // Section 029 is processed for every taxpayer in the else branch, whichever of the
                // three blocks above ran, or if none did.
                var row770_029 = dsVar760_029._760_029;
                _PrepareCondition(dsVar760_029._760_029.TableName, out enCondition, out strFilter);
                dsVar760_029 = (ds760_029)_objDsContanier.Load(dsVar760_029, dsVar760_029._760_029.TableName, enCondition, strFilter, out drTrovate, true);
                if (drTrovate == null || drTrovate.Length == 0)
                {
                    dr760_029Row = dsVar760_029._760_029.New_760_029Row();
                    dr760_029Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr760_029Row.ChiaveCustom = "029";
                    dr760_029Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr760_029Row.Sys_NumDic = int.Parse(dr760_029Row.ChiavePadre);
                    dr760_029Row.AreaUpd = false;
                }
                else
                {
                    dr760_029Row = (ds760_029._760_029Row)drTrovate[0];
                }

                // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_029Row);

                // When blnFlagTrasporto is false, 122 or 168 has already received the RN amounts,
                // so N20 and N22 are left untouched. The Q43 and Q62 groups below are written in
                // every case.
                if (blnFlagTrasporto)
                {
                    if (!drX823.X823_TraCre) dr760_029Row.N20 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_ImpVer_3.ToString());
                    if (!drX823.X823_TraAcc)
                    {
                        dr760_029Row.N22IAccDov = drX823.X823_RN_ImpVer_1;
                        dr760_029Row.N22IIAccDov = drX823.X823_RN_ImpVer_2;
                        if (_bolFlagDaFileTelem)
                        {
                            dr760_029Row.N22IAccVer = drX823.X823_RN_ImpVer_1;
                            dr760_029Row.N22IIAccVer = drX823.X823_RN_ImpVer_2;
                        }
                    }
                }
              
                // Q43c19 gets the Q43 excess credit under X823_TraCre, and the Q43 advances follow
                // under X823_TraAcc.
                if (!drX823.X823_TraCre) dr760_029Row.Q43c19 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_Q43c19.ToString());
                if (!drX823.X823_TraAcc)
                {
                    dr760_029Row.Q43IAccDov = drX823.X823_Q43IAccDov;
                    dr760_029Row.Q43IIAccDov = drX823.X823_Q43IIAccDov;
                    if (_bolFlagDaFileTelem)
                    {
                        dr760_029Row.Q43IAccVer = drX823.X823_Q43IAccDov;
                        dr760_029Row.Q43IIAccVer = drX823.X823_Q43IIAccDov;
                    }
                }

                // Section 029 takes the same Q62 values that 027 takes in the first branch.
                if (!drX823.X823_TraCre) dr760_029Row.Q62EccF24 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_Q62EccF24.ToString());
                if (!drX823.X823_TraAcc)
                {
                    dr760_029Row.Q62IAccDov = drX823.X823_Q62IAccDov;
                    dr760_029Row.Q62IIAccDov = drX823.X823_Q62IIAccDov;
                    if (_bolFlagDaFileTelem)
                    {
                        dr760_029Row.Q62IAccVer = drX823.X823_Q62IAccDov;
                        dr760_029Row.Q62IIAccVer = drX823.X823_Q62IIAccDov;
                    }
                }

                if (dr760_029Row.AreaUpd)
                {
                    // TipoIns is set to 2 on every saved 029 row, new or existing, as in 027.
                    dr760_029Row.TipoIns = 2;
                    if (dr760_029Row.RowState == DataRowState.Detached)
                        dsVar760_029._760_029.Add_760_029Row(dr760_029Row);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_029Row.ForzaDati, dsVar760_029);

                    // Section 029 marks S_RichN and CompRedditi together with Ricalcola760.
                    _drQuadriCompilati760.S_RichN = "X";
                    _drQuadriCompilati760.CompRedditi = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_029Row);

                // Compilo il 760/39
                var dsVar760_039 = new ds760_039();
                var row039 = dsVar760_039._760_039;
                _PrepareCondition(dsVar760_039._760_039.TableName, out enCondition, out strFilter);
                dsVar760_039 = (ds760_039)_objDsContanier.Load(dsVar760_039, dsVar760_039._760_039.TableName, enCondition, strFilter, out drTrovate, true);
                if (drTrovate == null || drTrovate.Length == 0)
                {
                    dr760_039Row = dsVar760_039._760_039.New_760_039Row();
                    dr760_039Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr760_039Row.ChiaveCustom = "039";
                    dr760_039Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr760_039Row.Sys_NumDic = int.Parse(dr760_039Row.ChiavePadre);
                    dr760_039Row.AreaUpd = false;
                }
                else
                {
                    dr760_039Row = (ds760_039._760_039Row)drTrovate[0];
                }

                // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_039Row);

                // The S79 columns receive the same three RidAcc values that 063 takes into S16 in
                // the first branch, and only when X823_TraAcc is false.
                if (!drX823.X823_TraAcc)
                {
                    dr760_039Row.S79c1 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_RidAcc_1.ToString());
                    dr760_039Row.S79c2 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_RidAcc_2.ToString());
                    dr760_039Row.S79c3 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RN_RidAcc_3.ToString());
                }

                if (dr760_039Row.AreaUpd)
                {
                    // Provenienza is set to 2 on any saved 039 row, before the row is added if it
                    // is new.
                    dr760_039Row.Provenienza = 2;
                    if (dr760_039Row.RowState == DataRowState.Detached)
                        dsVar760_039._760_039.Add_760_039Row(dr760_039Row);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_039Row.ForzaQuadro, dsVar760_039);

                    // Section 039 marks S_RichS and CompRedditi.
                    _drQuadriCompilati760.S_RichS = "X";
                    _drQuadriCompilati760.CompRedditi = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_039Row);

                // Compilo il 760/40
                var dsVar760_040 = new ds760_040();
                // Unlike the first branch, section 040 is filled here with no EntiPubblici check.
                var row040 = dsVar760_040._760_040;
                _PrepareCondition(dsVar760_040._760_040.TableName, out enCondition, out strFilter);
                dsVar760_040 = (ds760_040)_objDsContanier.Load(dsVar760_040, dsVar760_040._760_040.TableName, enCondition, strFilter, out drTrovate, true);
                if (drTrovate == null || drTrovate.Length == 0)
                {
                    dr760_040Row = dsVar760_040._760_040.New_760_040Row();
                    dr760_040Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr760_040Row.ChiaveCustom = "040";
                    dr760_040Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr760_040Row.Sys_NumDic = int.Parse(dr760_040Row.ChiavePadre);
                    dr760_040Row.AreaUpd = false;
                }
                else
                {
                    dr760_040Row = (ds760_040._760_040Row)drTrovate[0];
                }

                // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_040Row);

                if (!drX823.X823_TraCre) dr760_040Row.IR24 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_IQ_ImpVer_3.ToString());
                if (!drX823.X823_TraAcc)
                {
                    dr760_040Row.IAccDovIR = drX823.X823_IQ_ImpVer_1;
                    dr760_040Row.IIAccDovIR = drX823.X823_IQ_ImpVer_2;
                    if (_bolFlagDaFileTelem)
                    {
                        dr760_040Row.IAccVerIR = drX823.X823_IQ_ImpVer_1;
                        dr760_040Row.IIAccVerIR = drX823.X823_IQ_ImpVer_2;
                    }
                    dr760_040Row.AltRegImposta = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_IQ_RidAcc_1.ToString());
                    dr760_040Row.AltRegTotImpo = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_IQ_RidAcc_2.ToString());
                    dr760_040Row.AltRegAccoRid = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_IQ_RidAcc_3.ToString());
                }


                if (dr760_040Row.AreaUpd)
                {
                    if (dr760_040Row.RowState == DataRowState.Detached)
                    {
                        dr760_040Row.TipoIns = 2;
                        // SuspendHandler is true only around the CodSog assignment, so that single
                        // write happens with the handler suspended. It is switched back off before
                        // the row is added and before the override check.
                        _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                        // CodSog is set only on a row created here, so an existing 040 row keeps
                        // bridator own value.
                        dr760_040Row.CodSog = 1;
                        _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                        dsVar760_040._760_040.Add_760_040Row(dr760_040Row);
                    }
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_040Row.ForzaQuadro, dsVar760_040);

                    // Section 040 from this branch marks S_RichIC and, as in the first branch,
                    // updates _shrmTipoDich_Irap.
                    _drQuadriCompilati760.S_RichIC = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich_Irap = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_040Row);

                // Compilo il 760/23
                var dsVar760_023 = new ds760_023();
                var row023 = dsVar760_023._760_023;
                _PrepareCondition(dsVar760_023._760_023.TableName, out enCondition, out strFilter);
                dsVar760_023 = (ds760_023)_objDsContanier.Load(dsVar760_023, dsVar760_023._760_023.TableName, enCondition, strFilter, out drTrovate, true);
                if (drTrovate == null || drTrovate.Length == 0)
                {
                    dr760_023Row = dsVar760_023._760_023.New_760_023Row();
                    dr760_023Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr760_023Row.ChiaveCustom = "023";
                    dr760_023Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr760_023Row.Sys_NumDic = int.Parse(dr760_023Row.ChiavePadre);
                    dr760_023Row.AreaUpd = false;
                }
                else
                {
                    dr760_023Row = (ds760_023._760_023Row)drTrovate[0];
                }

                // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_023Row);

                // The else branch fills the Q48 group as well as Q49, each with bridator own
                // excess-credit and advance fields.
                if (!drX823.X823_TraCre) dr760_023Row.Q48EccF24 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_Q48EccF24.ToString());
                if (!drX823.X823_TraAcc)
                {
                    dr760_023Row.Q48IAccdovuto = drX823.X823_Q48IAccdovuto;
                    dr760_023Row.Q48IIAccdovuto = drX823.X823_Q48IIAccdovuto;
                    if (_bolFlagDaFileTelem)
                    {
                        dr760_023Row.Q48IAccver = drX823.X823_Q48IAccdovuto;
                        dr760_023Row.Q48IIAccver = drX823.X823_Q48IIAccdovuto;
                    }
                }
                // Q49 follows the same TraCre and TraAcc rules as the Q48 group above it.
                if (!drX823.X823_TraCre) dr760_023Row.Q49EccF24 = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_Q49EccF24.ToString());
                if (!drX823.X823_TraAcc)
                {
                    dr760_023Row.Q49IAccdovuto = drX823.X823_Q49IAccdovuto;
                    dr760_023Row.Q49IIAccdovuto = drX823.X823_Q49IIAccdovuto;
                    if (_bolFlagDaFileTelem)
                    {
                        dr760_023Row.Q49IAccver = drX823.X823_Q49IAccdovuto;
                        dr760_023Row.Q49IIAccver = drX823.X823_Q49IIAccdovuto;
                    }
                }

                if (dr760_023Row.AreaUpd)
                {
                    if (dr760_023Row.RowState == DataRowState.Detached)
                        dsVar760_023._760_023.Add_760_023Row(dr760_023Row);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_023Row.ForzaQuadro, dsVar760_023);

                    // Both Q groups share one AreaUpd test, so a change in either one saves the
                    // whole 023 row.
                    _drQuadriCompilati760.S_RichQ = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_023Row);

                // Compilo il 760/17
                var dsVar760_017 = new ds760_017();
                var row017 = dsVar760_017._760_017;
                _PrepareCondition(dsVar760_017._760_017.TableName, out enCondition, out strFilter);
                dsVar760_017 = (ds760_017)_objDsContanier.Load(dsVar760_017, dsVar760_017._760_017.TableName, enCondition, strFilter, out drTrovate, true);
                if (drTrovate == null || drTrovate.Length == 0)
                {
                    dr760_017Row = dsVar760_017._760_017.New_760_017Row();
                    dr760_017Row.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr760_017Row.ChiaveCustom = "017";
                    dr760_017Row.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr760_017Row.Sys_NumDic = int.Parse(dr760_017Row.ChiavePadre);
                    dr760_017Row.AreaUpd = false;
                }
                else
                {
                    dr760_017Row = (ds760_017._760_017Row)drTrovate[0];
                }

                // Leggo il flag di AreaUpd perchè le variabili azionano dei flussi di codice non di UI e si disattiverebbe lo stesso
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_017Row);

                // Section 017 takes the same RM values as 062 in the first branch, but into bridator
                // own plain field names.
                if (!drX823.X823_TraCre) dr760_017Row.EccComp = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drX823.X823_RM_EccF24.ToString());
                if (!drX823.X823_TraAcc)
                {
                    dr760_017Row.IAccDov = drX823.X823_RM_IAccdovuto;
                    dr760_017Row.IIAccDov = drX823.X823_RM_IIAccdovuto;
                    if (_bolFlagDaFileTelem)
                    {
                        dr760_017Row.IAccVer = drX823.X823_RM_IAccdovuto;
                        dr760_017Row.IIAccVer = drX823.X823_RM_IIAccdovuto;
                    }
                }

                // For section 017 the usual rule applies: the row is added only when Detached and
                // checked with ForzaDati.
                if (dr760_017Row.AreaUpd)
                {
                    if (dr760_017Row.RowState == DataRowState.Detached)
                        dsVar760_017._760_017.Add_760_017Row(dr760_017Row);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_017Row.ForzaDati, dsVar760_017);

                    // Section 017 marks S_RichM, the else-branch partner of E_RichM set by 062.
                    _drQuadriCompilati760.S_RichM = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_017Row);
            }

            // _WriteDataChkListContab runs once after either branch, even when no section passed
            // its AreaUpd test.
            _WriteDataChkListContab();
        }

    }
}
