using System;
using System.Data;
using System.Windows.Forms;
using System.IO;
using System.Linq;


using RALNELIA.Framework.CS.Base.Serv_Utility;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.p760.Base.Serv_Persistenza;

using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Acda_AccessoBase;

using Acda = Bridator.Framework.Base.Acda_Accesso;
using BaseUtenti = Bridator.Framework.Base.Pres_Utenti;


namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        #region Importazione delle Anagrafiche e Deleghe

        /// <summary>
        /// Effettua un'importazione di tutte le anagrafiche del file ASCII.
        /// </summary>
        private void _TrasAnagrafica(StreamWriter swFileLog, string strFileIn, bool bolLockUpdate, ref bool bolMessageRF_IRAPCompilato, ref Boolean bolMessageRF_IRAPEseguito,  String strProvenienzaDaImposte)
        {
            string strQua   = "A ";

            // A.1 Imposta le proprietà che saranno utilizzate nelle procedura.
            Tracont.FileAsciiToDs(_dsTmpTraSC, strFileIn, _dsTmpTraSC.X801Anagra.TableName);

            foreach (dsTmpTraSC.X801AnagraRow drCur in _dsTmpTraSC.X801Anagra)
            {
                // Riferimento codice fiscale/partita IVA corrente.
                string strCFPIRif   = drCur.X801_CodFis.TrimStart().PadRight(16) + drCur.X801_SubIns.PadRight(1);

                _strIniEs       = Tracont.DateTimeToString(drCur.X801_IniPer);
                _strFinEs       = Tracont.DateTimeToString(drCur.X801_FinPer);
                // Controllo che ci sia la data di inizio e fine periodo
                if (String.IsNullOrEmpty(_strIniEs) || String.IsNullOrEmpty(_strFinEs))
                {    // Valorizzo le date con l'anno precedente.
                     // Without a full period the dates fall back to the whole previous year, as
                     // ddMMyyyy, for example "0101" + year and "3112" + year.
                     _strIniEs = "0101" + CommonLibrary.Ambient.Anno_Prec;
                     _strFinEs = "3112" + CommonLibrary.Ambient.Anno_Prec;
		        }
                // Colleziono i valori di input Simulazione e TipoDich per completare la chiave della tabella 001.
                _strSimulazione = (drCur.X801_Simulazione) ? "X" : " ";

                Int16 theTipoDich = 0;
                // An empty or unreadable type is parsed as 0, and 0 is handled as "search by tax
                // code only".
                Int16.TryParse(drCur.X801_TipoDich, out theTipoDich);

                // A.2 Recupero o determinazione di quale dichiarazione effettuare l'importazione.
                bool         bolAggiorna       = false;
                bool         bolDichCreata     = false;
                bool         bolDivPront       = false;

                Modalita       eModalita;
                if (_RecuperoDichiarazione(swFileLog, strCFPIRif, strQua, theTipoDich, out eModalita, ref bolAggiorna, ref bolDivPront))
                {
                    string strSocEnte       = drCur.X801_SocEnte.ToString().TrimStart();

                    // A.2.1 Effettua la procedura di verifica di presenza dellla prontuario e del central che ha generato i dati in caso di AGGIORNAMENTO
                    if (eModalita == Modalita.Inserimento || bolDivPront)
                    {
                        // A new return never gets type 0; a missing type becomes 1.
                        _shrTipoDichiarazione   = (theTipoDich == 0) ? (Int16)1 : theTipoDich;  // Nel caso il tipo dich sia 0 di default lo setto a 1.

                        // Devo calcolare la nuova chiave 
                        int currDic = 0;
                        int maxNumDic = 0;
                        ComandiDB objComandi = new ComandiDB();
                        Acda.SQLHelper.SelectColumns objColonne = new Acda.SQLHelper.SelectColumns();
                        objColonne.AddColumnPrinc(dsAnagrafica760._760_001.KeyDicColumn.ColumnName, true);
                        Acda.SQLHelper objSql = new Acda.SQLHelper(Acda.SQLHelper.Distintivo.GetAggregazione, dsAnagrafica760._760_001.TableName, objColonne);
                        objSql.AddConfCampoValore("", dsAnagrafica760._760_001.TableName, dsAnagrafica760._760_001.Sys_NumArcColumn.ColumnName, Acda.SQLHelper.TipoConfronto.EuguaglianzaValore, _strNumArc760);
                        DataSetBase dsTmp = objComandi.EseguiAggregazione(dsAnagrafica760._760_001.NomeDatabase, objSql.CreateSQL());
                         // The aggregate returns a single row whose value is DBNull when the
                         // archive has no returns yet; maxNumDic then stays 0 and the first key
                         // becomes "0001".
                         if (dsTmp.Tables[0].Rows[0][0] != System.Convert.DBNull)
                                  maxNumDic = Calcoli.ValInt(dsTmp.Tables[0].Rows[0][0].ToString());

                        // leggo ancor prima di creare qualsisi cosa nella tabella delle anagrafiche per vedere qual'è ill prossimo numero nella dic
                        int maxNumDicInMemory = 0;
                        object objResult;
                        var rows001 = dsAnagrafica760._760_001;
                        // The in-memory max matters because rows added to _760_001 earlier in this
                        // same import are not yet in the database; taking the larger of the two
                        // avoids handing out the same KeyDic twice. Example: database max 12,
                        // memory max 14, so the new return gets 15, formatted "0015".
                        objResult = rows001.Compute("Max(KeyDic)", "Sys_NumArc = '" + _strNumArc760 + "'");
                        if (objResult != DBNull.Value)
                                maxNumDicInMemory = Convert.ToInt16(objResult);
                        if (maxNumDicInMemory > maxNumDic)
                            currDic = maxNumDicInMemory;
                        else
                            currDic = maxNumDic;
                        currDic++;
                        _strCurrDich760 = string.Format("{0:D4}", currDic);


                        // Controllo che la chiave (anno, dichiarazione) sia valida.
                        if (currDic > 0 && currDic <= 9999)
                        {
                            bool bolLock = true;
                            // The lock is taken once per return per import and remembered in
                            // lstLockedDich, so a second record for the same KeyDic reuses the
                            // existing lock instead of asking for it again.
                            if (_objDsContanier.lstLockedDich.Contains(_strCurrDich760) == false)       // Effettuo il lock solo della dich e non delle singole righe in modo che le varie colorId, non dovranno fare la load ma solo la clrLoadxml della riga di interesse
                            {
                                if (BaseUtenti.SHRGestioneUtenti.LockRecord(_strCurrDich760, 0001, true, "ARC", false, _strNumArc760, BaseUtenti.SHRGestioneUtenti.Procedure.DoapDic760, BaseUtenti.SHRGestioneUtenti.ProcedureAnno.Attiva) == true)
                                {
                                    _objDsContanier.lstLockedDich.Add(_strCurrDich760);
                                    bolLock = true;
                                }
                                else
                                    bolLock = false;
                            }
                            if (bolLock == true)
                            {
                                // The ColorId is loaded, filled, saved and then cleared for each
                                // record, so the next record always starts from a fresh one.
                                _objTrasferimentiEventHandler.create_ColorId("CTB", BaseUtenti.SHRGestioneUtenti.Procedure.DoapDic760, 
                                    BaseUtenti.SHRGestioneUtenti.ProcedureAnno.Attiva, _strNumArc760, _strCurrDich760, _dsCodCampiPrincipale, null);
                                _objTrasferimentiEventHandler.ColorId.ClrLoadXML(true);
                                _Fronte(drCur, Convert.ToString(currDic).PadLeft(4, '0').ToString());   // Imputo i dati di fronte.
                                bolDichCreata            = true;
                                this._Message(swFileLog, _strCurrDich760, 1, strQua, strCFPIRif, drCur.X801_SocEnte.ToString().TrimStart(), "", "");
                                _objTrasferimentiEventHandler.ColorId.ClrSaveXml();
                                _objTrasferimentiEventHandler.ColorId = null;
                            }
                        }
                    }
                    else
                    {
                        _strCurrDich760     = this._drAnagragrafica760.KeyDic; 
                        // On an existing return the type is taken in order from TipoDich, then
                        // TipoDich_IRAP, then the input record, then 1.
                        _shrTipoDichiarazione = (this._drAnagragrafica760.TipoDich != 0) ? this._drAnagragrafica760.TipoDich : this._drAnagragrafica760.TipoDich_IRAP;
                        if (_shrTipoDichiarazione == 0) _shrTipoDichiarazione = theTipoDich;                        // Altrimenti se non c'è TipoDich e TipoDich_IRAP valorizzo il tipo dich con quello che c'è nel campo del prodotto TipoDich tramite input.
                        if (_shrTipoDichiarazione == 0) _shrTipoDichiarazione = 1;                                  // Se nelle righe precedenti è comunque 0 forzo il valore di TipoDich a dichiarazione normale.

						if (bolAggiorna)     // Se presente nella tabella di ricerca.
                        {
                            // Verifica la provenienza se aggiornamento: SE anagrafica imposte/minime vincola 2 l'aggiornamento dati contabili SE no SOLO rif.
                            // Verifico innanzitutto che il primo messaggio di avviso non sia già stato compilato a precedenda dal messagge di riquadri per IRAP, nel caso non va effettuato.
                            if (_eProvenienza == Provenienza.CTB_Terzi)
                            {
                                // In the CTB_Terzi case an update is done only when the flag is
                                // set, the SocEnte values match, and PronSta is not "X"; otherwise
                                // message 4 or 6 is logged and nothing is changed.
                                if (bolMessageRF_IRAPCompilato)
                                {
                                    if (this._drAnagragrafica760.SocEnte.ToString() == drCur.X801_SocEnte.ToString())
                                    {
                                        if (this._drQuadriCompilati760.PronSta != "X")       // Se NON si arriva da anomalia 5
                                        {
                                            bool bolLock = true;
                                            // When bolLockUpdate is false, the update proceeds
                                            // without taking a lock.
                                            if (bolLockUpdate)     // Effettuo il lock se LockUpdate è vero
                                            {
                                                if (_objDsContanier.lstLockedDich.Contains(_strCurrDich760) == false)       // Effettuo il lock solo della dich e non delle singole righe in modo che le varie colorId, non dovranno fare la load ma solo la clrLoadxml della riga di interesse
                                                {
                                                    if (BaseUtenti.SHRGestioneUtenti.LockRecord(_strCurrDich760, 0001, true, "ARC", false, _strNumArc760, BaseUtenti.SHRGestioneUtenti.Procedure.DoapDic760, BaseUtenti.SHRGestioneUtenti.ProcedureAnno.Attiva) == true)
                                                    {
                                                        _objDsContanier.lstLockedDich.Add(_strCurrDich760);
                                                        bolLock = true;
                                                    }
                                                    else
                                                        bolLock = false;
                                                }
                                            }

                                            if (bolLock == true)
                                            {
                                                _objTrasferimentiEventHandler.create_ColorId("CTB", BaseUtenti.SHRGestioneUtenti.Procedure.DoapDic760, 
                                                    BaseUtenti.SHRGestioneUtenti.ProcedureAnno.Attiva, _strNumArc760, _strCurrDich760, _dsCodCampiPrincipale, null);
                                                _objTrasferimentiEventHandler.ColorId.ClrLoadXML(true);
                                                _VarFro(drCur);                                                     // Effettuo le variazioni per i quadri di fronte.
                                                bolDichCreata            = true;
                                                this._Message(swFileLog, _strCurrDich760, 1, strQua, strCFPIRif, drCur.X801_SocEnte.ToString().TrimStart(), "", "");
                                                _objTrasferimentiEventHandler.ColorId.ClrSaveXml();
                                                _objTrasferimentiEventHandler.ColorId = null;
                                            }
                                        }
                                        else
                                        {
                                            _Message(swFileLog, _strCurrDich760, 4, strQua, strCFPIRif, drCur.X801_SocEnte.ToString(), "", "");
                                        }
                                    }
                                    else
                                    {
                                        _Message(swFileLog, _strCurrDich760, 6, strQua, strCFPIRif, drCur.X801_SocEnte.ToString(), "", "");
                                    }
                                }
                            } else {
                                // For other sources no front page is changed, but the return still
                                // counts as done, so the source XML file is copied.
                                bolDichCreata = true;
                            }
                        }
                        else
                        {
                                _Message(swFileLog, _strCurrDich760, 14, strQua, strCFPIRif, drCur.X801_SocEnte.ToString(), "", "");
                        }
                    }


                    // A.2.2 SOLO se è stato effettuato l'insert/update della dichiarazione procede a salvare il file in archvio.
                    if (bolDichCreata)
                    {
                        string strFileNameXml   = (strCFPIRif + ".XML").Replace(' ', '_');

                        // The source file path is built as drive letter + ":" + folder. The copy
                        // is silently skipped when the file is missing and overwrites any file
                        // already in the archive.
                        string strOrigFile      = this._strDCon + ":" + _strPCon + "\\" + strFileNameXml;
                        string strDestFile      = _strDrvArc760 + "\\";
                        strDestFile             = Path.Combine(strDestFile, BaseUtenti.SHRGestioneUtenti.GetPathRootSetup(_strDrvArc760), CommonLibrary.Ambient.Anno_Corr);
                        strDestFile             = Path.Combine(strDestFile, "760-" + CommonLibrary.Ambient.Anno_Corr, "ARCHIVI", _strNumArc760, strFileNameXml);

                        if (File.Exists(strOrigFile))  File.Copy(strOrigFile, strDestFile, true);
                    }
                }
            }

            // Pulisco il dataset per pulire i dati da una dichiarazione all'altra.

            _dsTmpTraSC.X801Anagra.Clear();
       }

        /// <summary>
        /// Determina se al provenienza del programma del contabile sia stato lanciato dalle imposte in base alle 3 tabelle che vado a controllare in ordine gerarchico.
        /// </summary>
        private bool _ProvenienzaDaImposte()
        {
            Conditions eCondition;
            string     strName;

            // The sources are checked in this order: table 072 with Provenienza 3, then table 044
            // (only when SocEnte is 1) with Provenienza 3, then table 040 with TipoIns 1. The
            // first one that holds returns true.
            ds760_072 drGene  = new ds760_072();

            _PrepareCondition(drGene._760_072.TableName, out eCondition, out strName);
            DataRow[] drKe072;
            drGene = (ds760_072)this._objDsContanier.Load(drGene, drGene._760_072.TableName, eCondition, strName, out drKe072, true);
            if (drKe072 != null && drKe072.Length > 0)
            {
                if (((ds760_072._760_072Row)drKe072[0]).Provenienza == 3)
                {
                    return true;
                }
            }
            
            if (this._drAnagragrafica760.SocEnte == 1)
            {
                ds760_044 ds44 = new ds760_044();

                _PrepareCondition(ds44._760_044.TableName, out eCondition, out strName);
                DataRow[] drKe044;
                ds44 = (ds760_044)this._objDsContanier.Load(ds44, ds44._760_044.TableName, eCondition, strName, out drKe044, true);
                if (drKe044 != null && drKe044.Length > 0)
                {
                    if (((ds760_044._760_044Row)drKe044[0]).Provenienza == 3)
                    {
                        return true;
                    }
                }
            }

            ds760_040 ds40 = new ds760_040();

            _PrepareCondition(ds40._760_040.TableName, out eCondition, out strName);
            DataRow[] drKe040;
            ds40 = (ds760_040)this._objDsContanier.Load(ds40, ds40._760_040.TableName, eCondition, strName, out drKe040, true);
            if (drKe040 != null && drKe040.Length > 0)
            {
                if (((ds760_040._760_040Row)drKe040[0]).TipoIns == 1)
                {
                    return true;
                }
            }

            return false;

        }

        /// <summary>
        /// Recover di una delega/dichiarazione attuale.
        /// </summary>
        /// <param name="strCodFis">Codice fiscale per il quale ricercare la dichiarazione.</param>
        /// <param name="strQua">Modalità di importazione attuale.</param>
        /// <param name="intTipoDich">TipoDich che deve essere presente nell'anagrafica.</param>
        /// <param name="eModalita">Valore di reference passato per determinare se occorre eseguire una modifica o un inserimento.</param>
        /// <param name="bolAggiorna">Valore di reference passato per determinare se occorre eseguire un'aggiornamento della base dati.</param>
        /// <param name="bolDivPront">Valore di reference passato per determinare se occorre eseguire un'aggiornamento della div provincia.</param>
        /// <returns>TRUE se esiste il codice fiscale nella dichiarazione ricercata.</returns>
        private bool    _RecuperoDichiarazione(StreamWriter swFileLog, string strCodFis, string strQua, int intTipoDich, out Modalita eModalita, ref bool bolAggiorna, ref bool bolDivPront)
        {
            // 1. Determina se esiste il codice fiscale all'interno della tabella principale delle anagrafiche possibili of Elenco.
            int intResult           = 0;
            eModalita               = Modalita.Inserimento;

            // 2.2 Se campo CodFis contiene dati diventa la condizione di ricerca della TipoIns.
            if (strCodFis.Trim() == "")    return false;
            else if (!_CheckCF_PI(strCodFis, out intResult))
            {
                _Message(swFileLog, "", intResult, strQua, strCodFis, "", "", "");
                return false;
            }
            else if (intTipoDich < 0 || intTipoDich > 5)             // Per maggiori informazioni visualizzare il documento della verifica per il messaggio Z35360.
            {
               _Message(swFileLog, "", 13, strQua, strCodFis, "", "", "");
               return false;
            }
            else
            {
                if (intTipoDich == 0)
                {
                    // Cerco se nella tabella di elenco ci sono dichiarazioni con il codice fiscale e solo prodotto IRAP o imposte dirette
                    if (_CercaByKeyCodFis(strCodFis, ref eModalita, false, ref bolDivPront))
                        bolAggiorna = true;
                }
                else
                {
                    // 2.2.1 Cerco per CodFis, IniPer, FinPer, Simulaizone, TipoDich la dichiarazione nella tabella degli elenchi.

                    // Cerco se nella tabella di elenco ci sono dichiarazioni con le caratterisitche giuste.
                    if (_FindKeyUnivoca(strCodFis, intTipoDich))
                    { 
                         eModalita = Modalita.Variazione;
                         bolAggiorna = true;
                    }
                    else
                    {
                         // Cerco solo per codice fiscale se ci sono dichiarazioni per quella persona perchè quando faccio l'aggiornamento alelle eventuali dichiarazioni effettuo il refreh tutti i dati
                        _CercaByKeyCodFis(strCodFis, ref eModalita, true, ref bolDivPront);
                    }
                } // if (intTipoDich == 0)

                // True means the record is valid and should be processed, not that a return was
                // found.
                return true;
            } // Fine if (_CheckCF_PI(strCodFis, out intResult) == false) else if (intTipoDich < 0 || intTipoDich > 5)
        }

        /// <summary>
        /// Cerco se ci sono le dichiarazioni in base al codice fiscale/Pariva
        /// </summary>
        private bool    _CercaByKeyCodFis(string strCodFis, ref Modalita eModalita, bool bolAbilitaControlloDivPront, ref bool bolDivPront)
        {
            // KeyCodFis is stored padded to 17 characters, so the 16-character code plus the
            // one-character sub-entry suffix built by the caller must be padded the same way to
            // match.
            DataRow[]   drDichiarazioni = ((DataSet)_dsElencoDich).Tables[0].Select("KeyCodFis = '" + strCodFis.PadRight(17) + "'");
            DataRow     drCurRow        = null;
            bool        bolAggiorna     = false;

            // Se ce n'è più di una devo controllare se ce n'è una in stato di errore m prima di scolre cosa fare
            if (drDichiarazioni != null && drDichiarazioni.Length > 0)
            {
                eModalita               = Modalita.Variazione;
                
                for (int i = 0; i < drDichiarazioni.Length; i++)
                {
                    drCurRow = drDichiarazioni[i];
                    // The loop stops on the first row with a null PronSta and keeps that row as
                    // drCurRow; if none is null, drCurRow is the last row and bolDivPront may have
                    // been set by every earlier row.
                    if (drCurRow["PronSta"] == System.DBNull.Value)
                    {
                        break;
                    }

                    // Se è forzato il controllo del Divergenza Pront setto il valore
                    if (bolAbilitaControlloDivPront)      bolDivPront = true;
                }
            }

            // eModalita is only a ref here, so when no row matches it keeps whatever the caller
            // passed in; the caller always passes Inserimento.
            if (eModalita == Modalita.Variazione)
            {
                _GetDsAnagrafica(drCurRow["KeyDic"].ToString(), this._strNumArc760);

                bolAggiorna = true;             // Se variazione dichiaro l'"aggiornamento" a TRUE ed esco.
            }

            return bolAggiorna;
        }
        /// <summary>
        /// Cerco se ci sono le dichiarazioni in base al codice fiscale/Pariva
        /// </summary>
        private bool    _FindKeyUnivoca(string strCodFis, int intTipoDich)
        {
            DataRow dr;
            ChiaveUnivoca kDet      = new ChiaveUnivoca();

            kDet.KeyCodFis      = strCodFis;
            kDet.IniPer         = Calcoli.GiraDataGGMMAAAA(_strIniEs);
            kDet.FinPer         = Calcoli.GiraDataGGMMAAAA(_strFinEs);
            kDet.Simulazione    = _strSimulazione;
            kDet.ReddIrap       = 2;
            kDet.TipoDich       = (Int16)intTipoDich;
            kDet.TipoDich_IRAP  = (Int16)intTipoDich;
            kDet.TipoDich_CNM   = (Int16)0;

            
            // The searches run from the most specific key to the least: both income and IRAP type,
            // then income only, IRAP only, each with CNM type, and finally any type. The first
            // match wins and loads that return's master record.
            dr                      = ((DataSet)_dsElencoDich).Tables[0].Select(kDet.GetQuery4Dataset()).FirstOrDefault();
            if (dr != null)
            {
                _GetDsAnagrafica(dr["KeyDic"].ToString(), this._strNumArc760);
                return true;
            }


            // Se non ha trovato dichiarazioni tenta di cercarli cambiando la TipoDich e TipoDich_IRAP.
            kDet.ReddIrap       = 0;
            kDet.TipoDich       = (Int16)intTipoDich;
            kDet.TipoDich_IRAP  = 0;
            kDet.TipoDich_CNM   = (Int16)0;

            dr                      = ((DataSet)_dsElencoDich).Tables[0].Select(kDet.GetQuery4Dataset()).FirstOrDefault();
            if (dr != null)
            {
                _GetDsAnagrafica(dr["KeyDic"].ToString(), this._strNumArc760);
                return true;
            }


            kDet.ReddIrap       = 1;
            kDet.TipoDich       = 0;
            kDet.TipoDich_IRAP  = (Int16)intTipoDich;
            kDet.TipoDich_CNM   = (Int16)0;

            dr                      = ((DataSet)_dsElencoDich).Tables[0].Select(kDet.GetQuery4Dataset()).FirstOrDefault();
            if (dr != null)
            {
                _GetDsAnagrafica(dr["KeyDic"].ToString(), this._strNumArc760);
                return true;
            }

            kDet.ReddIrap       = 2;
            kDet.TipoDich       = (Int16)intTipoDich;
            kDet.TipoDich_IRAP  = (Int16)intTipoDich;
            kDet.TipoDich_CNM   = (Int16)intTipoDich;

            dr                      = ((DataSet)_dsElencoDich).Tables[0].Select(kDet.GetQuery4Dataset()).FirstOrDefault();
            if (dr != null)
            {
                _GetDsAnagrafica(dr["KeyDic"].ToString(), this._strNumArc760);
                return true;
            }

            kDet.ReddIrap       = 0;
            kDet.TipoDich       = (Int16)intTipoDich;
            kDet.TipoDich_IRAP  = 0;
            kDet.TipoDich_CNM   = (Int16)intTipoDich;

            dr                      = ((DataSet)_dsElencoDich).Tables[0].Select(kDet.GetQuery4Dataset()).FirstOrDefault();
            if (dr != null)
            {
                _GetDsAnagrafica(dr["KeyDic"].ToString(), this._strNumArc760);
                return true;
            }
            

            // Last attempt: the code, period and simulation flag match with every type and
            // ReddIrap set to 0.
            kDet.ReddIrap       = 0;
            kDet.TipoDich       = 0;
            kDet.TipoDich_IRAP  = 0;
            kDet.TipoDich_CNM   = 0;

            dr                      = ((DataSet)_dsElencoDich).Tables[0].Select(kDet.GetQuery4Dataset()).FirstOrDefault();
            if (dr != null)
            {
                _GetDsAnagrafica(dr["KeyDic"].ToString(), this._strNumArc760);
                return true;
            }


            return false;

        }

       #endregion


    }
}
