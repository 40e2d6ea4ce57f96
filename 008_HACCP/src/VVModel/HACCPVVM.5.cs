namespace HACCP.VVModel
{
    using System;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.Data;
    using System.Linq;
    using GestioneAnagrafica;
    using HACCP.Model;
    using Libreria;
    using LibreriaMagazzino;
    using Main;
    using Controlli;
    using System.IO;
    using System.Windows;
    using Libreria.DataAccess;

    public partial class HACCPVVM : ZENRELORModel
    {
        
        internal void XlsStampaProduzione()
        {
            LibreriaMagazzino.Model.Articoli Articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(Cra.IdArticolo.Value);
            // The file name is built from the company name, the item code and the production date
            // with slashes removed, so one export per item and date lands in the shared
            // StampeExport folder; e.g. 05/03/2024 becomes 05032024.
            var NomeFileXLS = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\" + AziendaCorrente.RagionprineVane + "-" + Articolo.Codice.Trim() + "-" + DataProduzione.ToShortDateString().Replace("/", "") + ".XLS";
            Libreria.FunzioniExcel foglioexcel = null;
            // An existing export with the same name is deleted first, so a re-export overwrites
            // the previous sheet rather than appending to it.
            if (File.Exists(NomeFileXLS)) File.Delete(NomeFileXLS);
            foglioexcel = new FunzioniExcel(NomeFileXLS, true);
            int cnt = 0;
            // Each printed line goes into bridator own row of column A, starting at A1, in the order of
            // RighiStampaProduzione.
            foreach (string item in RighiStampaProduzione)
            {
                string valore = item;
                // A leading "=" is prefixed with an apostrophe so the spreadsheet stores the line
                // as text instead of evaluating it as a formula.
                if (valore.StartsWith("=")) valore = "'" + valore;
                cnt = cnt + 1;
                foglioexcel.ScriviCella("A" + cnt.ToString(), valore);
                foglioexcel.DimensioniCella("A" + cnt.ToString(), 40, 0, 0, 0);
            }

            foglioexcel.SaveAs(NomeFileXLS);
            foglioexcel.Close();
            // The saved file is opened right away, so the sheet must be saved and closed before
            // this call.
            Varie.ProcessStart(NomeFileXLS);
        }

        internal void CancellazioneProduzione()
        {
            // The default button is No, so pressing Enter leaves the production untouched.
            if (MessageBox.Show("confermi la cancellazione della produzione? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // The movement and bridator document type are read before CancellaMovimento, because the
            // log text needs the document code and number and they cannot be read once the
            // movement is gone.
            LibreriaMagazzino.Model.Movimentimagazzino ElementoSelezionato = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(IdMovimentoProduzione);
            LibreriaMagazzino.Model.Documentimagazzino CausaleMagazzino = ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == ElementoSelezionato.IdDocumentiMagazzino);
            provider.CancellaMovimento(IdMovimentoProduzione);
            Varie.RegistraLogOperazione("MovimentiMagazzino", "Cancellato documento " + CausaleMagazzino.Codice + "-" + DataProduzione.ToShortDateString() + "-" + ElementoSelezionato.NumeroDocumento);
            // After deletion the screen switches back to creating a new production instead of
            // reprinting the removed one.
            swRistampaProduzione = false; swCreaProduzione = true;
            MessageBox.Show("Fine cancellazione produzione", InfoGlobali.TitoloMessaggio);

        }

        internal void ElencoProduzione()
        {
            AnnoCorrente = DateTime.Now.Year;MeseCorrente = DateTime.Now.Month;
            swPeriodo = Visibility.Visible;
            IdDocumentoMagazzinoProduzione = null;
            // The production document type is the first one that has a bill-of-materials unload
            // reason but no load reason; if none matches, the id stays null.
            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.IdCausaleScaricoDistintaBase != null && x.IdCausaleCaricoDistintaBase == null) != null) IdDocumentoMagazzinoProduzione = ListaDocumentiMagazzino.FirstOrDefault(x => x.IdCausaleScaricoDistintaBase != null && x.IdCausaleCaricoDistintaBase == null).Id;

            WPFHACCPPeriodo wm = new WPFHACCPPeriodo(this);
            wm.ShowDialog();
            // Closing the period dialog without confirming ends the report with nothing printed.
            if (wm.DialogResult == false) return;

            ObservableCollection<HACCP.Model.ElencoProduzione> risultati = new ObservableCollection<Model.ElencoProduzione>();
            ObservableCollection<int> produzioni = provider.LeggiProduzioni(IdDocumentoMagazzinoProduzione, MeseCorrente, AnnoCorrente);
            // With no production for the chosen month and year the report is not shown at all.
            if (produzioni == null || produzioni.Count() == 0) return;
            foreach (int item in produzioni)
            {
                ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli> registri = provider.LeggiMovimenti(item);
                LibreriaMagazzino.Model.Movimentimagazzino movmag = provider.LeggiMovimentoMagazzino(item);
                HACCP.Model.Deposito deposito =ListaDepositi.First(x => x.Id == movmag.IdDeposito);
                string codiceComplessivo = string.Empty, descrizioneComplessivo = string.Empty;DateTime? datacarico= null;
                foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli registro in registri)
                {
                    ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> movimenti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(registro.Id);
                    LibreriaMagazzino.Model.Articoli art = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(registro.IdArticolo.Value);
                    // The row posted with the production document type is the finished item; bridator
                    // code, description and date are kept so the component rows that follow can
                    // repeat them.
                    if (registro.IdDocumentoMagazzino == IdDocumentoMagazzinoProduzione)
                    {
                        codiceComplessivo = art.Codice;descrizioneComplessivo = art.Descrizione;datacarico= movmag.DataDocumento;
                    }
                   
                      HACCP.Model.ElencoProduzione temp = new Model.ElencoProduzione();
                    if (registro.IdDocumentoMagazzino == IdDocumentoMagazzinoProduzione)
                    {
                     temp = new HACCP.Model.ElencoProduzione();
                        temp.CodiceArticoloPadre = art.Codice;
                        temp.DescrizioneArticoloPadre = art.Descrizione;
                        temp.DataDocumento = movmag.DataDocumento;
                        temp.Deposito = deposito.Descrizione;
                        // Only the lot of the first article movement is reported, so a row split
                        // across several lots shows just the first one.
                        temp.LottoPadre = movimenti.First().Lotto;
                        temp.QuantitaPadre = registro.Quantita;
                        temp.NumeroColliPadre = registro.NumeroColli==null ?(decimal?) null: (decimal)registro.NumeroColli.GetValueOrDefault();
                        risultati.Add(temp);
                    }else 
                    {
                        temp = new Model.ElencoProduzione();
                        // This relies on the finished-item row coming before bridator components in
                        // registri; otherwise datacarico is still null and Value throws.
                        temp.CodiceArticoloPadre = codiceComplessivo;temp.DescrizioneArticoloPadre = descrizioneComplessivo;temp.DataDocumento = datacarico.Value;
                        temp.CodiceArticoloFiglio = art.Codice;
                        temp.DescrizioneArticoloFiglio = art.Descrizione;
                        temp.LottoFiglio = movimenti.First().Lotto;
                        temp.QuantitaFiglio = registro.Quantita;
                        risultati.Add(temp);

                    }
                }
            }

            GestioneAnagrafica.Model.AnagraficaStampe azienda = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            List<ParametriReport> listaparms = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "RagionprineVaneAzienda";par.Valore = AziendaCorrente.RagionprineVane;listaparms.Add(par);
            par = new ParametriReport(); par.Nome = "IndirizzoAzienda";par.Valore = azienda.Indirizzo;listaparms.Add(par);
            par = new ParametriReport(); par.Nome = "LocalitaAzienda";par.Valore = azienda.Localita;listaparms.Add(par);
            // The period is printed as MM/YYYY, e.g. month 3 of 2024 becomes "03/2024".
            par = new ParametriReport(); par.Nome = "Periodo";par.Valore = MeseCorrente.ToString("00")+"/"+AnnoCorrente.ToString("0000");listaparms.Add(par);
            var TemplatePath = "HACCPProduzione.rdlc";

            ElsatixRepo stampe = new ElsatixRepo("HACCP", risultati, TemplatePath, listaparms);
            stampe.Show();

        }


        /// <summary>
        /// Rebuilds three lists: stocked lots that are expiring, missing temperature readings, and
        /// days without sanitation for year esercizio.
        /// </summary>
        internal void CaricaScadenze(int esercizio)
        {
            swScadenza = false;
            ScadenzaCorrente = new HACCP.Model.Scadenze();
            ObservableCollection<HACCP.Model.Articoli> articoli = provider.LeggiArticoli();
            ElencoScadenze = provider.LeggiScadenze(DataOdierna);
            ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze> giacenzeart = new ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze>();
            ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze> giacenzedep = new ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze>();
            foreach (Scadenze scadenza in ElencoScadenze)
            {
                if (giacenzeart.FirstOrDefault(x => x.Id == scadenza.IdArticolo) == null)
                {
                    LibreriaMagazzino.Model.ArticoliGiacenze giacart = new LibreriaMagazzino.Model.ArticoliGiacenze();
                    giacart.Id = scadenza.IdArticolo;
                    giacenzeart.Add(giacart);
                }
                if (giacenzedep.FirstOrDefault(x => x.Id == scadenza.IdDeposito) == null)
                {
                    LibreriaMagazzino.Model.DepositiGiacenze giacdep = new LibreriaMagazzino.Model.DepositiGiacenze();
                    giacdep.Id = scadenza.IdDeposito;
                    giacenzedep.Add(giacdep);
                }
            }

            ObservableCollection<HACCP.Model.ScadenzeLotti> giacenze = provider.GetEsistenzaScadenzaLottiMatricola();
            foreach (Scadenze scadenza in ElencoScadenze)
            {
                // A lot is flagged only when no entry for the same store, item, lot and expiry
                // date has been flagged yet, so duplicate entries for one lot keep only the first.
                if (ElencoScadenze.FirstOrDefault(x => x.IdDeposito == scadenza.IdDeposito && x.IdArticolo == scadenza.IdArticolo && x.swEsistenza == true && x.Lotto == scadenza.Lotto && x.DataScadenza == scadenza.DataScadenza) == null)
                    scadenza.swEsistenza = true;
            }
            ElencoScadenze = new ObservableCollection<Scadenze>(ElencoScadenze.Where(x => x.swEsistenza));foreach (Scadenze scadenza in ElencoScadenze)
            {
                decimal esistenza = 0;
                foreach (ScadenzeLotti dato in giacenze.Where(x => x.IdArticolo == scadenza.IdArticolo && x.IdDeposito == scadenza.IdDeposito && x.Lotto == scadenza.Lotto && x.DataScadenza == scadenza.DataScadenza))
                {
                    // Movements with lot handling "+" or "C" add to the stock and "-" subtracts,
                    // so a lot loaded for 10 and unloaded for 4 has 6 left.
                    if ((dato.GestioneLotti == "+" || dato.GestioneLotti == "C")) esistenza = esistenza + dato.Quantita;
                    if (dato.GestioneLotti == "-") esistenza = esistenza - dato.Quantita;
                }
                // Lots whose net quantity is zero or negative get no details and are dropped by
                // the filter below.
                if (esistenza > 0)
                {
                    scadenza.Esistenza = esistenza;
                   
                    Model.Articoli articolo = articoli.Where(dati => dati.Id == scadenza.IdArticolo).FirstOrDefault();
                    scadenza.CodiceArticolo = articolo.Codice;scadenza.Descrizione = articolo.Descrizione;
                    HACCP.Model.Deposito deposito = ListaDepositi.First(x => x.Id == scadenza.IdDeposito);
                    scadenza.Deposito = deposito.Codice;
                    MovimentoArticolo swscarto = provider.LeggiAbbattimento(scadenza.IdArticolo, scadenza.IdDeposito, scadenza.Lotto);
                    if (swscarto != null)
                    {
                        // When the lot has a storage date the label is "Stoccaggio"; the
                        // blast-chilling date is used only when there is no storage date.
                        if (!FunzioniNumeriche.IsNullOrZero(swscarto.DataStoccaggio)) scadenza.DescrizioneScadenza = "Stoccaggio";
                        else if (!FunzioniNumeriche.IsNullOrZero(swscarto.DataAbbattimento)) scadenza.DescrizioneScadenza = "Abbattimento";
                    }

                }
            }
            ElencoScadenze =new  ObservableCollection<HACCP.Model.Scadenze> ( ElencoScadenze.Where(x => x.Esistenza > 0));
            // Stores are checked for temperatures when they have an IdDeposito or their reading
            // mode is "O"; mode "G" expects one reading per day, any other mode one per hour.
            ListaDepositoUtilizzo = new ObservableCollection<Deposito>(ListaDepositi.Where(x => x.IdDeposito != null || x.RilevazioneTemperatura=="O").OrderBy(z => z.Descrizione));
            ListaTemperatureMancanti = new ObservableCollection<TemperatureMancanti>();
            Depositotemperature temperatura = null;
            foreach (Deposito depuso in ListaDepositoUtilizzo)
            {
                ListaDepositoTemperature = provider.LeggiTemperatureDeposito(esercizio, depuso.Id);
                DateTime periododa = new DateTime(esercizio, 1, 1);
                DateTime periodoa = new DateTime(esercizio, 12, 31);
                // For the current or a future year the check stops at now, so days that have not
                // come yet are not reported as missing.
                if (esercizio >= DateTime.Now.Year) periodoa = DateTime.Now;
                // The usage periods are reloaded for each store because DepositoOperativo reads
                // them from ListaPeriodiUtilizzo.
                ListaPeriodiUtilizzo = provider.LeggiPeriodiUtilizzo();
                for (DateTime oggi = periododa; oggi <= periodoa; oggi = oggi.AddDays(1.0))
                {
                   // Days outside every usage period of the store are skipped and never reported.
                   bool swcontrollo=DepositoOperativo(depuso.Id, oggi);
                    if (swcontrollo)
                    {
                        if (depuso.RilevazioneTemperatura == "G")
                        {
                            // The daily match compares the full DateTime, so a reading stored with
                            // a time part other than midnight will not match the day.
                            temperatura = ListaDepositoTemperature.FirstOrDefault(x => x.DataRilevazioneTemperatura == oggi);
                            if ((temperatura == null || FunzioniNumeriche.IsNullOrZero(temperatura.Temperatura)) && temperatura != null && (temperatura.swManutenzione == null || temperatura.swManutenzione == false))
                            {
                                TemperatureMancanti temp = new TemperatureMancanti();temp.Codice = depuso.Codice;temp.Descrizione = depuso.Descrizione;
                                temp.DataTemperatura = oggi;
                                ListaTemperatureMancanti.Add(temp);
                            }
                        }
                        else
                        {
                            for (int i = 0; i < 24; i++)
                            {
                                TimeSpan ora = new TimeSpan(i, 0, 0);
                                // Hourly mode checks the 24 whole hours from 00:00 to 23:00; a
                                // missing or zero reading is listed as "HH:00".
                                temperatura = ListaDepositoTemperature.FirstOrDefault(x => x.DataRilevazioneTemperatura == oggi && x.OraRilevazioneTemperatura== ora);
                                if (temperatura == null || FunzioniNumeriche.IsNullOrZero(temperatura.Temperatura))
                                {
                                    TemperatureMancanti temp = new TemperatureMancanti();
                                    temp.Codice = depuso.Codice; temp.Descrizione = depuso.Descrizione;
                                    temp.DataTemperatura = oggi; temp.OraTemperatura = i.ToString("00") + ":00";
                                    ListaTemperatureMancanti.Add(temp);
                                }
                            }
                        }
                    }

                }
            }

            // Items from LeggiScadenzeArticoli are added to the same list, with their expiry date
            // in the date column and their intervention type.
            ListaArticoliScadenze= provider.LeggiScadenzeArticoli(null,true,true,null,DataOdierna);foreach(Articoliscadenze articolo in ListaArticoliScadenze)
            {
                    TemperatureMancanti temp = new TemperatureMancanti();
                    temp.Codice = articolo.CodiceArticolo; temp.Descrizione = articolo.DescrizioneArticolo;
                    temp.DataTemperatura = articolo.DataScadenza; temp.TipoIntervento = articolo.TipoIntervento;
                    ListaTemperatureMancanti.Add(temp);
            }

            ListaDepositoUtilizzo = new ObservableCollection<Deposito>(ListaDepositi.Where(x => x.LocaleSanificare==true).OrderBy(z => z.Descrizione));
            ObservableCollection<Depositosanificazioni>  sanificazioni = new ObservableCollection<Depositosanificazioni>();
                      Depositosanificazioni sanificazione = null;
            foreach (Deposito depuso in ListaDepositoUtilizzo)
            {
                  sanificazioni = provider.LeggiSanificazioneDeposito(esercizio, depuso.Id);
                DateTime periododa = new DateTime(esercizio, 1, 1);
                DateTime periodoa = new DateTime(esercizio, 12, 31);
                if (esercizio >= DateTime.Now.Year) periodoa = DateTime.Now;
                ListaPeriodiUtilizzo = provider.LeggiPeriodiUtilizzo();
                for (DateTime oggi = periododa; oggi <= periodoa; oggi = oggi.AddDays(1.0))
                {
                    bool swcontrollo = DepositoOperativo(depuso.Id, oggi);
                    if (swcontrollo)
                    {
                        sanificazione = sanificazioni.FirstOrDefault(x => x.DataSanificazione == oggi);
                        // A day counts as sanitized only when a record for that date exists and
                        // bridator swSanificazione is set.
                        if (sanificazione == null || sanificazione.swSanificazione==null)
                        {
                            TemperatureMancanti temp = new TemperatureMancanti();
                            temp.Codice = depuso.Codice; temp.Descrizione = depuso.Descrizione;
                            temp.DataTemperatura = oggi;
                            temp.TipoIntervento = "Manca sanificazione";
                            ListaTemperatureMancanti.Add(temp);
                        }
                    }

                }

            }
        }

        /// <summary>
        /// True only when some usage period of the store includes the given day, with both the
        /// start and end dates counted.
        /// </summary>
        private bool DepositoOperativo(int iddeposito,DateTime oggi)
        {
            bool result = false;
            if (ListaPeriodiUtilizzo.FirstOrDefault(x => x.IdDeposito==iddeposito && oggi >= x.DataInizio && oggi<=x.DataFine)!=null) result = true;
            return result;
        }

        internal void RichiamoScadenza(HACCP.Model.Scadenze scadenza)
        {
            if (scadenza == null) return;
            ScadenzaCorrente = new Scadenze();
            // The document type is cleared each time a lot is picked, so a type must be chosen
            // again for every write-off.
            IdDocumentoMagazzinoScadenze = new int? ();
            // The selected row is copied into a new object, so edits made before the write-off do
            // not change the list entry.
            GestioneDB.CopiaProprieta<Scadenze,Scadenze>(scadenza, ScadenzaCorrente);
            swScadenza = true;
            UCHS.cmbDocmag.Focus();
        }

        internal void ScaricaScadenza()
        {
            if (ScadenzaCorrente == null)
            {
                MessageBox.Show("Scegliere un Articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            
            if (FunzioniNumeriche.IsNullOrZero(IdDocumentoMagazzinoScadenze))
            {
                MessageBox.Show("Scegliere un tipo documento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                UCHS.cmbDocmag.Focus();
                return;
            }
 

            CreaScarico();
            // The list is reloaded so the lot just written off drops out once bridator stock reaches
            // zero.
            CaricaScadenze(DataOdierna.Year);
            MessageBox.Show("Fine generazione produzione", InfoGlobali.TitoloMessaggio);
        }

        /// <summary>
        /// Books an unload of the whole remaining stock of the current lot, dated on bridator expiry
        /// date.
        /// </summary>
        private  void CreaScarico()
        {
            bool aggiornaprezzo = true;
            bool aggiornagiacenze = true;
            
            LibreriaMagazzino.Model.Documentimagazzino causale = ListaDocumentiMagazzino.First(x => x.Id==IdDocumentoMagazzinoScadenze);
            HACCP.Model.Deposito deposito= ListaDepositi.First(x => x.Id == ScadenzaCorrente.IdDeposito);

            LibreriaMagazzino.Model.Movimentimagazzino datitestamagmov = new LibreriaMagazzino.Model.Movimentimagazzino();
            datitestamagmov.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
            datitestamagmov.Sezionale =  1;
            datitestamagmov.IdDocumentiMagazzino = IdDocumentoMagazzinoScadenze.Value;
            datitestamagmov.DataDocumento = ScadenzaCorrente.DataScadenza;
            datitestamagmov.DataConsegnaMerce = ScadenzaCorrente.DataScadenza;
            AggiornaNumeroDocumento(datitestamagmov, causale, deposito);
            datitestamagmov.IdDeposito = deposito.Id;
            // The document number series is the alternative numerator of the document type when it
            // has one, and the type's own id otherwise.
            if (causale.NumeratoreAlternativo != null) datitestamagmov.IdNumeratoreDocumenti =  causale.NumeratoreAlternativo.Value;
            else datitestamagmov.IdNumeratoreDocumenti =  causale.Id;
            datitestamagmov.ListaMovimentiArticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>();
            datitestamagmov.ListaMovimentiConti = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoconti>();
            datitestamagmov.ListaMovimentiIva = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoiva>();
            // The header is saved first so it gets bridator Id, and it is saved again after the totals
            // are calculated.
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(datitestamagmov, true);


            AggiornaArticoli(datitestamagmov, causale, deposito, aggiornaprezzo, aggiornagiacenze, ScadenzaCorrente.IdArticolo, ScadenzaCorrente.IdDeposito, ScadenzaCorrente.DataScadenza,ScadenzaCorrente.Esistenza);
           
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(causale, datitestamagmov, false,  DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(datitestamagmov);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(datitestamagmov, false);
            LibreriaMagazzino.Model.Articoli art = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(ScadenzaCorrente.IdArticolo);
            // The write-off is assumed to have exactly one article row, the one added by
            // AggiornaArticoli.
            LibreriaMagazzino.Model.Movimentimagazzinoarticoli riga = datitestamagmov.ListaMovimentiArticoli.First();
            bool swAggiorna = false;
            if (!string.IsNullOrEmpty(art.GestioneScadenze))
            {
                if (art.GestioneScadenze == "A") swAggiorna = true;
                // Expiry mode "A" always records the lot detail, while "V" records it only when
                // the document type unloads lots ("-").
                if (art.GestioneScadenze == "V" && causale.GestioneLotti=="-") swAggiorna = true;
            }
            
            
            // The lot and expiry detail row is written only for items with lot, expiry or
            // serial-number handling; otherwise only the quantity row exists.
            if ((!string.IsNullOrEmpty(causale.GestioneLotti) && art.swLotti) || swAggiorna  || !string.IsNullOrEmpty(art.GestioneMatricole) )
            {
                LibreriaMagazzino.Model.Movimentazionearticoli movri = new LibreriaMagazzino.Model.Movimentazionearticoli();
                movri.IdMovimentiMagazzinoArticoli = riga.Id;movri.DataScadenza = ScadenzaCorrente.DataScadenza; movri.Lotto = ScadenzaCorrente.Lotto;
                movri.Quantita = ScadenzaCorrente.Esistenza.Value;
                
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movri);
            }
           

        }


        internal void RicercaLotto(string tipouc)
        {
            // The search is skipped when a lot is already entered, and it needs both an item and a
            // store.
            if (!string.IsNullOrEmpty(LottoAbbattimento)) return;
            if (FunzioniNumeriche.IsNullOrZero(Cra.IdArticolo) || FunzioniNumeriche.IsNullOrZero(IdDepositoAbbattimento)) return;
            ListaLotti = provider.LeggiLotti(Cra.IdArticolo.Value, IdDepositoAbbattimento.Value);
            WPFHACCPRicercaLotti rl = new WPFHACCPRicercaLotti(this);
            rl.ShowDialog();
            // For "A" the chosen lot loads bridator article movement, and for "NC" it is copied into
            // NCLotto; when nothing is picked, neither happens.
            if (tipouc == "A") { if (!string.IsNullOrEmpty(LottoAbbattimento)) CercaMovimentoArticolo(); }
            if (tipouc == "NC") { if (!string.IsNullOrEmpty(LottoAbbattimento)) NCLotto = LottoAbbattimento; }

          
        }
    }
  

    
}
