namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
        /// <summary>
        /// Imports each taxpayer row of the transfer file: finds or creates the return, fills it
        /// when a lock is held, logs the outcome and copies the matching XML attachment. The
        /// temporary table is always cleared at the end, so the next file starts empty.
        /// </summary>
        private void _TrasAnagrafica(System.IO.StreamWriter swFileLog, string strFileIn, bool bolLockUpdate)
        {
            string strQua = "A ";
            RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.FileAsciiToDs(_dsTmpTraSP, strFileIn, _dsTmpTraSP.X801Anagra.TableName);
            string strDichKey = "";
            foreach (RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr in _dsTmpTraSP.X801Anagra)
            {
                // The return key is the tax code padded to 16 characters plus a one-character
                // sub-entry. The same value is used for the log and as the prefix of the
                // attachment file name.
                strDichKey = dr.X801_CodFis.TrimStart(new char[0]).PadRight(16) + dr.X801_SubIns.PadRight(1);
                _strIniEs = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr.X801_IniPer);
                _strFinEs = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr.X801_FinPer);
                // When either period date is missing, both default to the whole previous year,
                // 0101 to 3112. A row never ends up with only one of bridator two dates taken from the
                // file.
                if (string.IsNullOrEmpty(_strIniEs) || string.IsNullOrEmpty(_strFinEs))
                {
                    _strIniEs = "0101" + RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec;
                    _strFinEs = "3112" + RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec;
                }

                _strSimulazione = dr.X801_Simulazione ? "X" : " ";
                short shrTipoDich = 0;
                // A type that cannot be parsed stays 0, which means "search by tax code only" in
                // _RecuperoDichiarazione.
                short.TryParse(dr.X801_TipoDich, out shrTipoDich);
                bool bolRec = false;
                bool bolFor = false;
                bool bolAna = false;
                DoapTra750.Modalita eMod = DoapTra750.Modalita.Inserimento;
                // A false result means the row was skipped: blank or invalid tax code, or a type
                // outside 0..5. Nothing is written for it and no attachment is copied.
                if (_RecuperoDichiarazione(swFileLog, strDichKey, strQua, shrTipoDich, out eMod, ref bolRec, ref bolFor))
                {
                    // A new return is created either when no match was found or when every
                    // matching return was already marked ready (bolFor).
                    if (eMod == DoapTra750.Modalita.Inserimento | bolFor)
                    {
                        // A return type of 0 is stored as 1, so a new return never carries type 0.
                        _shrTipoDichiarazione = shrTipoDich == 0 ? (short)1 : shrTipoDich;
                        int curd = 0;
                        int cur = 0;
                        Bridator.Framework.Base.Acda_AccessoBase.ComandiDB objCmd = new Bridator.Framework.Base.Acda_AccessoBase.ComandiDB();
                        Bridator.Framework.Base.Acda_Accesso.SQLHelper.SelectColumns objSelCol = new Bridator.Framework.Base.Acda_Accesso.SQLHelper.SelectColumns();
                        objSelCol.AddColumnPrinc(dsAnagrafica750._750_001.KeyDicColumn.ColumnName, true);
                        Bridator.Framework.Base.Acda_Accesso.SQLHelper objSQLH = new Bridator.Framework.Base.Acda_Accesso.SQLHelper(0, dsAnagrafica750._750_001.TableName, objSelCol);
                        objSQLH.AddConfCampoValore("", dsAnagrafica750._750_001.TableName, dsAnagrafica750._750_001.Sys_NumArcColumn.ColumnName, Bridator.Framework.Base.Acda_Accesso.SQLHelper.TipoConfronto.Uguale, _strNumArc750);
                        // The next number is the larger of the highest KeyDic in the database and
                        // the highest in the in-memory table. Rows added earlier in this run are
                        // not saved yet, so the database alone would hand out a number twice.
                        Bridator.Framework.Base.Serv_DefBase.DataSetBase objRetTable = objCmd.EseguiAggregazione(dsAnagrafica750._750_001.NomeDatabase, objSQLH.CreateSQL());
                        // A null aggregate means the archive has no returns in the database yet,
                        // so the count starts from 0.
                        if (objRetTable.Tables[0].Rows[0][0] != System.Convert.DBNull) cur = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.ValInt(objRetTable.Tables[0].Rows[0][0].ToString());
                        object oTemp = dsAnagrafica750._750_001.Compute("Max(KeyDic)", "Sys_NumArc = '" + _strNumArc750 + "'");
                        int iVal = 0;
                        // Convert.ToInt16 caps the value at 32767; any KeyDic above that throws an
                        // overflow exception.
                        if (oTemp != System.DBNull.Value) iVal = System.Convert.ToInt16(oTemp);
                        if (iVal > cur) curd = iVal; else curd = cur;
                        curd += 1;
                        // The key is four digits, for example curd 37 gives "0037". The range
                        // check below skips creation once 9999 is passed, so a fifth digit is
                        // never written.
                        _strCurrDich750 = string.Format("{0:D4}", curd);
                        if (curd > 0 && curd <= 9999)
                        {
                            bool bolCLL = true;
                            // The list records which returns this run has already locked, so each
                            // number is locked once. If the lock fails, the row is not filled and
                            // not logged, but bolAna stays false, so no attachment is copied.
                            if ((_objDsContanier.lstLockedDich.Contains(_strCurrDich750.ToString()) == false))
                            {
                                if (Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.LockRecord(_strCurrDich750, 1, true, "ARC", false, _strNumArc750, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure.DichiarazioneSp, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.ProcedureAnno.Corrente))
                                {
                                    _objDsContanier.lstLockedDich.Add(_strCurrDich750.ToString());
                                    bolCLL = true;
                                }
                                else
                                    bolCLL = false;
                            }

                            if (bolCLL)
                            {
                                // The ColorId object is created per return, loaded before the
                                // changes and saved right after them, then released. _Fronte and
                                // _VarFro rely on it being present.
                                _objTrasferimentiEventHandler.create_ColorId("CTB", Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure.DichiarazioneSp, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.ProcedureAnno.Corrente, _strNumArc750, _strCurrDich750, _dsCodCampiPrincipale, null);
                                _objTrasferimentiEventHandler.ColorId.ClrLoadXML(true);
                                _Fronte(dr, curd.ToString().PadLeft(4, '0'));
                                bolAna = true;
                                _Message(swFileLog, _strCurrDich750, 1, strQua, strDichKey, "");
                                _objTrasferimentiEventHandler.ColorId.ClrSaveXml();
                                _objTrasferimentiEventHandler.ColorId = null;
                            }
                        }
                    }
                    else
                    {
                        // An existing return keeps bridator own number. Bridator type falls back in order:
                        // the stored type, the IRAP type, the type from the file, and finally 1.
                        _strCurrDich750 = _drAnagragrafica750.KeyDic;
                        _shrTipoDichiarazione = _drAnagragrafica750.TipoDich != 0 ? _drAnagragrafica750.TipoDich : _drAnagragrafica750.TipoDich_IRAP;
                        if (_shrTipoDichiarazione == 0) _shrTipoDichiarazione = shrTipoDich;
                        if (_shrTipoDichiarazione == 0) _shrTipoDichiarazione = 1;
                        // bolRec is false when the search found nothing to update; that case goes
                        // to log code 11.
                        if (bolRec)
                        {
                            // Only third-party imports change an existing return. From any other
                            // source the return is accepted unchanged, but bridator attachment is still
                            // copied.
                            if (_eProvenienza == DoapTra750.Provenienza.CTB_Terzi)
                            {
                                // A return marked ready ("X") is never changed and is logged with
                                // code 4.
                                if (_drQuadriCompilati750.PronSta != "X")
                                {
                                    bool bolCLL = true;
                                    // When bolLockUpdate is false, the update runs without taking
                                    // a lock.
                                    if (bolLockUpdate)
                                    {
                                        if (_objDsContanier.lstLockedDich.Contains(_strCurrDich750) == false)
                                        {
                                            if (Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.LockRecord(_strCurrDich750, 1, true, "ARC", false, _strNumArc750, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure.DichiarazioneSp, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.ProcedureAnno.Corrente))
                                            {
                                                _objDsContanier.lstLockedDich.Add(_strCurrDich750);
                                                bolCLL = true;
                                            }
                                            else
                                                bolCLL = false;
                                        }
                                    }

                                    if (bolCLL)
                                    {
                                        _objTrasferimentiEventHandler.create_ColorId("CTB", Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure.DichiarazioneSp, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.ProcedureAnno.Corrente, _strNumArc750, _strCurrDich750, _dsCodCampiPrincipale, null);
                                        _objTrasferimentiEventHandler.ColorId.ClrLoadXML(true);
                                        _VarFro(dr);
                                        bolAna = true;
                                        _Message(swFileLog, _strCurrDich750, 1, strQua, strDichKey, "");
                                        _objTrasferimentiEventHandler.ColorId.ClrSaveXml();
                                        _objTrasferimentiEventHandler.ColorId = null;
                                    }
                                }
                                else
                                {
                                    _Message(swFileLog, _strCurrDich750, 4, strQua, strDichKey, "");
                                }
                            }

                            else
                            {
                                bolAna = true;
                            }
                        }

                        else
                        {
                            _Message(swFileLog, _strCurrDich750, 11, strQua, strDichKey, "");
                        }
                    }

                    if (bolAna)
                    {
                        // The attachment name is the return key plus both period strings, with
                        // spaces turned into underscores. It must match the file name the transfer
                        // produced.
                        string strFileOut = (strDichKey + _strIniEs + _strFinEs + ".XML").Replace(' ', '_');
                        string strFileSR = _strDCon + ":" + _strPCon + "\\" + strFileOut;
                        string strPathOut = _strDrvArc750 + "\\";
                        // Path.Combine drops everything before a segment that is rooted. If
                        // GetPathRootSetup returns an absolute path, the drive prefix built above
                        // is discarded.
                        strPathOut = System.IO.Path.Combine(strPathOut, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.GetPathRootSetup(_strDrvArc750), RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Corr, "750-" + RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Corr, "ARCHIVI", _strNumArc750, strFileOut);
                        // A missing attachment is not an error. An existing copy in the archive is
                        // overwritten.
                        if (System.IO.File.Exists(strFileSR)) System.IO.File.Copy(strFileSR, strPathOut, true);
                    }
                }
            }

            _dsTmpTraSP.X801Anagra.Clear();
        }

        /// <summary>
        /// Returns true when the 072 or 044 tables have Provenienza 3, or the 040 table has TipoIns
        /// 1. Only the first loaded row of each table is checked, and the tables are checked in
        /// that order.
        /// </summary>
        private bool _ProvenienzaDaImposte()
        {
            Bridator.Framework.Base.Serv_DefBase.Conditions tConditions;
            string strJoin;
            var ds072 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_072();
            _PrepareCondition(ds072._750_072.TableName, out tConditions, out strJoin);
            System.Data.DataRow[] drsResult;
            ds072 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_072)_objDsContanier.Load(ds072, ds072._750_072.TableName, tConditions, strJoin, out drsResult, true);
            if ((drsResult) != null && drsResult.Length != 0)
            {
                if (((Bridator.obbedor.Base.Serv_Persistenza.ds750_072._750_072Row)drsResult[0]).Provenienza == 3) return true;
            }

            var ds044 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_044();
            _PrepareCondition(ds044._750_044.TableName, out tConditions, out strJoin);
            System.Data.DataRow[] drsResult44;
            ds044 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_044)_objDsContanier.Load(ds044, ds044._750_044.TableName, tConditions, strJoin, out drsResult44, true);
            if ((drsResult44) != null && drsResult44.Length != 0)
            {
                if (((Bridator.obbedor.Base.Serv_Persistenza.ds750_044._750_044Row)drsResult44[0]).Provenienza == 3) return true;
            }

            var ds040 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_040();
            _PrepareCondition(ds040._750_040.TableName, out tConditions, out strJoin);
            System.Data.DataRow[] drsResult40;
            ds040 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_040)_objDsContanier.Load(ds040, ds040._750_040.TableName, tConditions, strJoin, out drsResult40, true);
            if ((drsResult40) != null && drsResult40.Length != 0)
            {
                if (((Bridator.obbedor.Base.Serv_Persistenza.ds750_040._750_040Row)drsResult40[0]).TipoIns == 1) return true;
            }

            return false;
        }

        /// <summary>
        /// Validates the key and type, then looks for an existing return. Returns false only for a
        /// blank or invalid tax code or a type outside 0..5, logging the last two. eModalita stays
        /// Inserimento unless a match is found.
        /// </summary>
        private bool _RecuperoDichiarazione(System.IO.StreamWriter swFileLog, string strCodFis, string strQua, int intTipoDich, out DoapTra750.Modalita eModalita, ref bool bolAggiorna, ref bool bolDivPront)
        {
            int nSeqError = 0;
            eModalita = DoapTra750.Modalita.Inserimento;
            if (strCodFis.Trim() == "")
                return false;
            else if (!_CheckCF_PI(strCodFis, out nSeqError))
            {
                _Message(swFileLog, "", nSeqError, strQua, strCodFis, "");
                return false;
            }

            else if (intTipoDich < 0 | intTipoDich > 5)
            {
                _Message(swFileLog, "", 10, strQua, strCodFis, "");
                return false;
            }

            else
            {
                // With type 0 only the tax code is matched, and the ready-flag check is not
                // applied.
                if (intTipoDich == 0)
                {
                    if (_CercaByKeyCodFis(strCodFis, ref eModalita, false, ref bolDivPront)) bolAggiorna = true;
                }

                else
                {
                    // With a type given, the exact unique key is tried first; a match there is
                    // always an update and never a forced new return.
                    if (_FindKeyUnivoca(strCodFis, intTipoDich))
                    {
                        eModalita = DoapTra750.Modalita.Variazione;
                        bolAggiorna = true;
                    }

                    else bolAggiorna = _CercaByKeyCodFis(strCodFis, ref eModalita, true, ref bolDivPront);
                }

                return true;
            }
        }

        /// <summary>
        /// A match sets Variazione and loads the last row scanned: the first one without PronSta,
        /// or else the last one. When the check is enabled, a row that has PronSta sets
        /// bolDivPront.
        /// </summary>
        private bool _CercaByKeyCodFis(string strCodFis, ref DoapTra750.Modalita eModalita, bool bolAbilitaControlloDivPront, ref bool bolDivPront)
        {
            // The tax code is padded to 17 characters to match the stored KeyCodFis. The value is
            // put into the filter text as it is, so a quote in it breaks the expression.
            System.Data.DataRow[] drsResult = _dsElencoDich.Tables[0].Select("KeyCodFis = '" + strCodFis.PadRight(17) + "'");
            System.Data.DataRow drObj = null;
            bool bolRet = false;
            if ((drsResult) != null && drsResult.Length != 0)
            {
                eModalita = DoapTra750.Modalita.Variazione;
                for (int i = 0; i <= drsResult.Length - 1; i++)
                {
                    drObj = drsResult[i];
                    if (drObj["PronSta"] == System.DBNull.Value)
                    {
                        break;
                    }

                    if (bolAbilitaControlloDivPront) bolDivPront = true;
                }
            }

            if (eModalita == DoapTra750.Modalita.Variazione)
            {
                _GetDsAnagrafica(drObj["KeyDic"].ToString(), _strNumArc750);
                bolRet = true;
            }

            return bolRet;
        }

        /// <summary>
        /// Tries four keys in order, from most to least specific: IRAP and income together with
        /// both types, income type only, IRAP type only, and finally no type. The first row found
        /// is loaded.
        /// </summary>
        private bool _FindKeyUnivoca(string strCodFis, int intTipoDich)
        {
            System.Data.DataRow drVar;
            var objCU = new ChiaveUnivoca();
            objCU.KeyCodFis = strCodFis;
            objCU.IniPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(_strIniEs);
            objCU.FinPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(_strFinEs);
            objCU.Simulazione = _strSimulazione;
            objCU.ReddIrap = 2;
            objCU.TipoDich = intTipoDich;
            objCU.TipoDich_IRAP = intTipoDich;
            objCU.TipoDich_CNM = 0;
            drVar = System.Linq.Enumerable.FirstOrDefault(_dsElencoDich.Tables[0].Select(objCU.GetQuery4Dataset()));
            if (drVar != null)
            {
                _GetDsAnagrafica(drVar["KeyDic"].ToString(), _strNumArc750);
                return true;
            }

            objCU.ReddIrap = 0;
            objCU.TipoDich = intTipoDich;
            objCU.TipoDich_IRAP = 0;
            objCU.TipoDich_CNM = 0;
            drVar = System.Linq.Enumerable.FirstOrDefault(_dsElencoDich.Tables[0].Select(objCU.GetQuery4Dataset()));
            if (drVar != null)
            {
                _GetDsAnagrafica(drVar["KeyDic"].ToString(), _strNumArc750);
                return true;
            }

            objCU.ReddIrap = 1;
            objCU.TipoDich = 0;
            objCU.TipoDich_IRAP = intTipoDich;
            objCU.TipoDich_CNM = 0;
            drVar = System.Linq.Enumerable.FirstOrDefault(_dsElencoDich.Tables[0].Select(objCU.GetQuery4Dataset()));
            if (drVar != null)
            {
                _GetDsAnagrafica(drVar["KeyDic"].ToString(), _strNumArc750);
                return true;
            }

            objCU.ReddIrap = 0;
            objCU.TipoDich = 0;
            objCU.TipoDich_IRAP = 0;
            objCU.TipoDich_CNM = 0;
            drVar = System.Linq.Enumerable.FirstOrDefault(_dsElencoDich.Tables[0].Select(objCU.GetQuery4Dataset()));
            if (drVar != null)
            {
                _GetDsAnagrafica(drVar["KeyDic"].ToString(), _strNumArc750);
                return true;
            }

            return false;
        }

        /// <summary>
        /// Builds a new return: the front-page row, the checklist row and empty rows for 027, 034,
        /// 035 and 450, all keyed by strKeyDic. strKeyDic must be numeric, because int.Parse turns
        /// it into Sys_NumDic.
        /// </summary>
        private void _Fronte(RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801, string strKeyDic)
        {
            Bridator.Framework.Base.Serv_DefBase.Conditions tConditions;
            string strJoin;
            Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001 = dsAnagrafica750._750_001.New_750_001Row();
            dr001.KeyDic = strKeyDic;
            dr001.Sys_NumArc = _strNumArc750;
            dsAnagrafica750._750_001.Add_750_001Row(dr001);
            Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_088Row dr088 = dsAnagrafica750._750_088.New_750_088Row();
            dr088.ChiavePadre = strKeyDic;
            dr088.ChiaveCustom = "088";
            dr088.Sys_NumArc = _strNumArc750;
            dr088.Sys_NumDic = int.Parse(dr088.ChiavePadre);
            dsAnagrafica750._750_088.Add_750_088Row(dr088);
            // The current records and DichCorr must point to the new key before the related tables
            // are loaded, since _PrepareCondition builds bridator filters from them.
            _SetCurrRecordsAna(dsAnagrafica750, dr001.KeyDic, _strNumArc750);
            _objDsContanier.DichCorr = dr001.KeyDic;
            var ds027 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_027();
            _PrepareCondition(ds027._750_027.TableName, out tConditions, out strJoin);
            Bridator.obbedor.Base.Serv_Persistenza.ds750_027._750_027Row dr027;
            System.Data.DataRow[] drsResult;
            ds027 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_027)_objDsContanier.Load(ds027, ds027._750_027.TableName, tConditions, strJoin, out drsResult, true);
            dr027 = ds027._750_027.New_750_027Row();
            dr027.ChiavePadre = strKeyDic;
            dr027.ChiaveCustom = "027";
            dr027.Sys_NumArc = _strNumArc750;
            dr027.Sys_NumDic = int.Parse(dr027.ChiavePadre);
            ds027._750_027.Add_750_027Row(dr027);
            var ds034 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_034();
            _PrepareCondition(ds034._750_034.TableName, out tConditions, out strJoin);
            Bridator.obbedor.Base.Serv_Persistenza.ds750_034._750_034Row dr034;
            System.Data.DataRow[] drsResult34;
            ds034 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_034)_objDsContanier.Load(ds034, ds034._750_034.TableName, tConditions, strJoin, out drsResult34, true);
            dr034 = ds034._750_034.New_750_034Row();
            dr034.ChiavePadre = strKeyDic;
            dr034.ChiaveCustom = "034";
            dr034.Sys_NumArc = _strNumArc750;
            dr034.Sys_NumDic = int.Parse(dr034.ChiavePadre);
            ds034._750_034.Add_750_034Row(dr034);
            var ds035 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_035();
            _PrepareCondition(ds035._750_035.TableName, out tConditions, out strJoin);
            Bridator.obbedor.Base.Serv_Persistenza.ds750_035._750_035Row dr035;
            System.Data.DataRow[] drsResult35;
            ds035 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_035)_objDsContanier.Load(ds035, ds035._750_035.TableName, tConditions, strJoin, out drsResult35, true);
            dr035 = ds035._750_035.New_750_035Row();
            dr035.ChiavePadre = strKeyDic;
            dr035.ChiaveCustom = "035";
            dr035.Sys_NumArc = _strNumArc750;
            dr035.Sys_NumDic = int.Parse(dr035.ChiavePadre);
            ds035._750_035.Add_750_035Row(dr035);
            var ds450 = new Bridator.obbedor.Base.Serv_Persistenza.ds750_450();
            _PrepareCondition(ds450._750_450.TableName, out tConditions, out strJoin);
            Bridator.obbedor.Base.Serv_Persistenza.ds750_450._750_450Row dr450;
            System.Data.DataRow[] drsResult450;
            ds450 = (Bridator.obbedor.Base.Serv_Persistenza.ds750_450)_objDsContanier.Load(ds450, ds450._750_450.TableName, tConditions, strJoin, out drsResult450, true);
            dr450 = ds450._750_450.New_750_450Row();
            dr450.ChiavePadre = strKeyDic;
            dr450.ChiaveCustom = "450";
            dr450.Sys_NumArc = _strNumArc750;
            dr450.Sys_NumDic = int.Parse(dr450.ChiavePadre);
            ds450._750_450.Add_750_450Row(dr450);
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(new Bridator.Framework.Base.Serv_DefBase.DataRowBase[] { dr001, dr088 });
            string tmpIni = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_IniPer);
            string tmpFin = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_FinPer);
            // Uses the file's period when both dates are present. Otherwise it uses the
            // previous-year defaults set by the caller.
            if (string.IsNullOrEmpty(tmpIni) || string.IsNullOrEmpty(tmpFin))
            {
                dr001.IniPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(_strIniEs);
                dr001.FinPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(_strFinEs);
            }

            else
            {
                dr001.IniPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(tmpIni);
                dr001.FinPer = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.GiraDataGGMMAAAA(tmpFin);
            }

            dr001.Simulazione = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_Simulazione);
            dr001.CodFis = dr801.X801_CodFis.TrimStart(new char[0]).PadRight(11);
            // Change tracking is paused around these fields, so setting them does not fire the
            // handler's reactions.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dr001.EveNat = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.ValShort(dr801.X801_EveNat.ToString());
            dr001.SubIns = dr801.X801_SubIns;
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            dr001.CodAnag = dr801.X801_CodAnaEvol;
            dr001.ParIva = dr801.X801_ParIva;
            dr001.Denom1 = dr801.X801_Denom1;
            dr001.Denom2 = dr801.X801_Denom2;
            dr001.TelefonoS = dr801.X801_TelefonoS;
            dr001.Fax = dr801.X801_Fax;
            // Upper-casing is switched off only for the e-mail, so bridator case is kept, and then
            // switched back on for the remaining fields.
            dsAnagrafica750.UcaseString = false;
            dr001.EMail = dr801.X801_EMail;
            dsAnagrafica750.UcaseString = true;
            _ScriviDatiLeg(dr001, dr801);
            _ScriviDatiFis(dr001, dr801);
            dr001.StatoPost = dr801.X801_StatoPost;
            dr001.Stato = dr801.X801_Stato;
            dr001.Natura = dr801.X801_Natura;
            dr001.Situaz = dr801.X801_Situaz;
            dr001.FiscFus = dr801.X801_FiscFus.ToString();
            dr001.DatEffGiu = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatEffGiu);
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dr001.GrandiContr = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_GrandiContr);
            dr001.CanoneRAI = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.ValShort(dr801.X801_CanoneRAI.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            _ScriviDatiAtt(dr001, dr801);
            dr001.CodFisR = dr801.X801_CodFisR;
            dr001.CognomeR = dr801.X801_CognomeR;
            dr001.NomeR = dr801.X801_NomeR;
            dr001.SessoR = dr801.X801_SessoR;
            dr001.DatNasR = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatNasR);
            dr001.CodComNasR = dr801.X801_CodComNasR;
            dr001.ComNasR = dr801.X801_ComNasR;
            dr001.ProNasR = dr801.X801_ProNasR;
            dr001.CodCarR = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.ValShort(dr801.X801_CodCarR.ToString());
            dr001.DatCarR = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatCarR);
            dr001.CodFisSocDic_IRAP = dr801.X801_CodFisSocDic_IRAP.ToString();
            _ScriviDatiRapRes(dr001, dr801);
            dr001.DatIniProc_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatIniProc_IRAP);
            dr001.DatFinProc_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatFinProc_IRAP);
            dr001.NoTerm_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_NoTerm_IRAP);
            dr088.RichO_II = "X";
            dr088.RichN = "X";
            dr088.RichX = "X";
            dr088.RichAcconti = "X";
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            _InsDatiDefaultCheckList(dr088);
            // The use period runs from the previous year's "01" to the current year's "06".
            dr088.PeriodoUtDal = RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec + "01";
            dr088.PeriodoUtAl = RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Corr + "06";
            dr088.IntErroriCont = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_IntErroriCont);
            dr088.IntErroriContIRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_IntErroriContIRAP);
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            _AggDatiUltVarDich(dr088);
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler();
            // The search keys are set after all other fields: KeyCodFis is 16 plus 1 characters
            // and KeyRagSoc is 40, the same layout that _CercaByKeyCodFis searches.
            dr001.KeyCodFis = dr001.CodFis.PadRight(16) + dr001.SubIns.PadRight(1);
            dr001.KeyRagSoc = dr001.Denom1.PadRight(40);
        }

        /// <summary>
        /// Updates an existing return. The legal, fiscal, representative and IRAP sections are
        /// overwritten only when the file fills in or flags them; other fields stay as they are.
        /// </summary>
        private void _VarFro(RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801)
        {
            Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001 = _drAnagragrafica750;
            Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_088Row dr088 = _drQuadriCompilati750;
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(new Bridator.Framework.Base.Serv_DefBase.DataRowBase[] { dr001, dr088 });
            if (dr801.X801_MMLeg != null && dr801.X801_MMLeg.Trim() != "" || dr801.X801_AALeg != null && dr801.X801_AALeg.Trim() != "") _ScriviDatiLeg(dr001, dr801);
            if (dr801.X801_MMFis != null && dr801.X801_MMFis.Trim() != "" || dr801.X801_AAFis != null && dr801.X801_AAFis.Trim() != "") _ScriviDatiFis(dr001, dr801);
            if (RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_VarResR) == "X") _ScriviDatiRapRes(dr001, dr801);
            if (RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_RipDatiIrap) == "X")
            {
                dr001.DatIniProc_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatIniProc_IRAP);
                dr001.DatFinProc_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.DateTimeToString(dr801.X801_DatFinProc_IRAP);
                dr001.NoTerm_IRAP = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont.OkBarr(dr801.X801_NoTerm_IRAP);
            }

            _AggDatiUltVarDich(dr088);
            _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(_drAnagragrafica750.ForzaQuadro, dsAnagrafica750);
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler();
        }

        /// <summary>
        /// Stamps the checklist row with the current date, the time and the alias of the user who
        /// made the change.
        /// </summary>
        private void _AggDatiUltVarDich(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_088Row dr088)
        {
            dr088.Var_Data = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.RetCurDate();
            dr088.Var_Ora = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli.RetCurTime();
            dr088.Var_SiglaOp = Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.User.Alias;
        }
    }
}
