/*
 * Builds the print rows and report calls for the VAT settlement and the VT/VH annual summary.
 * AggiornaRiga turns a description and its credit and debit into a fixed-width boxed line, can add
 * the amounts to the running totals, and appends a DatiStampa carrying the page, period and
 * activity heading to ListaStampa. StampaVTVH runs InizioStampaVTVH on a BackgroundWorker; it
 * reads the year's journal entries and sums each selected activity's VAT lines into consumer,
 * split-payment and other-subject totals, then reads the year's settlements. The completion
 * handlers build the company parameters, open the report and set swStampa back to true, which
 * StampaVTVH cleared at the start.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using LiquidazioneIva.Model;
using Libreria;
using LibreriaContabilita.Model;
using LibreriaContabilita.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica;
using LibreriaContabilita;
using Main;
using LiquidazioneIva.DataAccess;
using System;
using System.Collections.Generic;
using System.Linq;

namespace LiquidazioneIva.VVModel
{
    public partial class LiquidazioneIvaVVM : INotifyPropertyChanged
    {
        #region Functions

        /// <summary>
        /// effettua l'aggiornamento delle righe di stampa
        /// </summary>
        /// <param name="descrizione">descrizioen della riga</param>
        /// <param name="credito">credito presente nella riga</param>
        /// <param name="debito">debito presente nella riga</param>
        /// <param name="itema">filtro attivita</param>
        /// <param name="swsomma">se il booleano è a TRUE somma i valori al TotaleCredito e al TotaleDebito</param>
        /// <param name="swstampa">indica se il SWprint è a TRUE</param>
        private void AggiornaRiga(string descrizione, decimal? credito, decimal? debito, Aziendeattivita itema, bool swsomma, bool swstampa)
        {
            // A row is written only if one amount is non-zero or swstampa is true; with credit 0,
            // debit null and swstampa false nothing is printed and the totals are untouched.
            if (!credito.IsNullOrZero() || !debito.IsNullOrZero()||swstampa)
            {
                var Riga = string.Empty;
                // The line has a 50-character description, then 13-character right-aligned credit
                // and debit columns. The format gives 1234.5 as "1,234.50" and 0.5 as ".50".
                Riga = "│" + FunzioniStringhe.PadRight(descrizione, 50) + "│ "; //DESCRIZIONE
                if(!credito.IsNullOrZero())
                    Riga += FunzioniStringhe.PadLeft(credito.Value.ToString("##,###,###.00"),13); //CREDITO
                else
                {
                    // Blank padding keeps the debit column aligned when there is no credit.
                    Riga += FunzioniStringhe.PadLeft("", 13); //CREDITO
                }
                Riga += " │";
                if (!debito.IsNullOrZero())
                    Riga += FunzioniStringhe.PadLeft(debito.Value.ToString("##,###,###.00"), 13); //DEBITO
                else
                {
                    Riga += FunzioniStringhe.PadLeft("", 13); //DEBITO
                }
                Riga += " │";
                // When swsomma is false the amounts are shown but TotaleCredito and TotaleDebito
                // stay unchanged.
                if (swsomma)
                {
                    DatiLiquidazioneAttivita.TotaleCredito = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.TotaleCredito, credito);
                    DatiLiquidazioneAttivita.TotaleDebito = FunzioniNumeriche.AggiungiValore(DatiLiquidazioneAttivita.TotaleDebito, debito);
                }
                AggiornaRiga(Riga,itema);
            }
        }

        /// <summary>
        /// Each row carries its own page, activity description, period text and ATECO heading, so
        /// the report can group and title lines without other state.
        /// </summary>
        private void AggiornaRiga(string riga,Aziendeattivita itema)
        {
            DatiStampa stampa = new DatiStampa();


            stampa.Pagina = Pagina;

            stampa.DescrizioneAttivita = itema.Descrizione;

            // First throws if StampaPeriodo has no match in ListaPeriodo.
            stampa.Periodo = ListaPeriodo.First(x => x.Id == StampaPeriodo).Descrizione;
            // Years from 2025 use the 2025 classification and earlier years the 2007 one. If only
            // the code is filled, the heading ends with a trailing space, because a null
            // description concatenates as empty.
            if (StampaEsercizio > 2024)
            {
                // The heading is set only if the code or the description is present; otherwise
                // DescrizioneAtecoFin keeps bridator default.
                if ((!string.IsNullOrEmpty(itema.Atecofin2025))
                || (!string.IsNullOrEmpty(itema.DescrizioneAttivita2025)))
                    stampa.DescrizioneAtecoFin = "ATTIVITA' " + itema.Atecofin2025 +
                                                 " "
                                                 + itema.DescrizioneAttivita2025;
            }
            else
            {
                if ((!string.IsNullOrEmpty(itema.Atecofin2007))
                || (!string.IsNullOrEmpty(itema.DescrizioneAttivita2007)))
                    stampa.DescrizioneAtecoFin = "ATTIVITA' " + itema.Atecofin2007 +
                                                 " "
                                                 + itema.DescrizioneAttivita2007;
            }
            stampa.Riga = riga;
            ListaStampa.Add(stampa);
        }

        /// <summary>
        /// Completion handler of the settlement calculation; a worker error is rethrown here
        /// instead of being lost.
        /// </summary>
        private void FineCalcoloLiquidazioneIva(object? sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            // Without swAcquisizione no report is opened; printing is only re-enabled.
            if (!swAcquisizione)
            {
                swStampa = true;
                return;
            }

            var anag = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            var lista1 = new List<ParametriReport>();
            var p1 = new ParametriReport();
            p1.Nome = "RagionprineVane";
            p1.Valore = anag.RagionprineVane;
            lista1.Add(p1);
            p1 = new ParametriReport();
            p1.Nome = "Indirizzo";
            p1.Valore = anag.Indirizzo;
            lista1.Add(p1);
            p1 = new ParametriReport();
            p1.Nome = "Localita";
            p1.Valore = anag.Localita;
            lista1.Add(p1);
            p1 = new ParametriReport();
            p1.Nome = "Esercizio";
            // The year is padded to four digits, e.g. 2025 gives "2025".
            p1.Valore = StampaEsercizio.ToString("0000");
            lista1.Add(p1);
            p1 = new ParametriReport();
            p1.Nome = "PartitaIva";
            p1.Valore = anag.PartitaIva;
            lista1.Add(p1);
            p1 = new ParametriReport();
            p1.Nome = "CodiceFiscale";
            p1.Valore = anag.CodiceFiscale;
            lista1.Add(p1);
            p1 = new ParametriReport();
            p1.Nome = "PaginaIniziale";
            // The report's page numbering starts from PaginaIniziale.
            p1.Valore = PaginaIniziale.ToString();
            lista1.Add(p1);

            Diastarepo = new ElsatixRepo("LiquidazioneIva", ListaStampa, "LiquidazioneIva.rdlc", lista1);
            if (StampaTipoStampa == "D")
                Diastarepo.ShowDialog();
            else
                Diastarepo.Show();

            // Only in "D" mode is the last page used written back to the register numbering.
            if (StampaTipoStampa == "D")
            {
                CalcoloStampa += "Aggiornamento Dati";
                // With totalepagine 12 and PaginaIniziale 5, the last page stored is 16.
                var ultima = Diastarepo.totalepagine + PaginaIniziale - 1;
                // The numbering is keyed by the "REGISTRO" prefix plus the settlement page code,
                // the company, the activity and the year.
                Libreria.Varie.PutNumerazione("REGISTRO" + DgContabilita.PaginaLiquidazioneIVA, AziendaCorrente.Codice,
                    AttivitaCorrente.Codice, StampaEsercizio, 0, "", ultima);
            }
            LetturaUltimaPagina();
            swStampa = true;
        }

        #endregion

        #region Functions

        /// <summary>
        /// swStampa stays false from here until FineStampaVTVH finishes.
        /// </summary>
        internal void StampaVTVH()
        {
            // Chiede il calcolo al dataaccess
            swStampa = false;
            var worker = new BackgroundWorker();
            worker.DoWork += InizioStampaVTVH;
            worker.RunWorkerCompleted += FineStampaVTVH;

            worker.RunWorkerAsync();
        }

        private void InizioStampaVTVH(object? sender, DoWorkEventArgs e)
        {
            var sw = new Stopwatch();
            sw.Start();
            CalcoloStampa = string.Empty;
            // Output collections and the page counter are reset on every run.
            ListaStampa = new ObservableCollection<DatiStampa>();
            Pagina = 0;

            // The VT/VH summary always covers the whole calendar year.
            DataInizioPeriodo = new DateTime(StampaEsercizio, 1, 1);
            DataFinePeriodo = new DateTime(StampaEsercizio, 12, 31);
            CalcoloStampa += "Lettura dati" + Environment.NewLine;
            var listapn = new ObservableCollection<Primanota>();
            // Journal entries are read once for the year and examined again for each selected
            // activity.
            listapn = MovimentiContabili.ListaPNLiquidazione(new DateTime(StampaEsercizio, 1, 1),
                new DateTime(StampaEsercizio, 12, 31));

            ListaDatiAttivita = new ObservableCollection<DatiLiquidazioneAttivita>();
            ListaVTVH = new ObservableCollection<StampaVTVH>();
            // Id 0 is excluded here; when AttivitaCorrente.Id is 0, all activities are included.
            foreach (var itema in ListaAttivita.Where(x => x.Id != 0))
            {
                // AttivitaDatiAnnuali is overwritten on each pass, so after the loop it holds the
                // value from the last activity examined, and the settlement read below uses that
                // value.
                AttivitaDatiAnnuali = ListaAttivita.First(x => x.Id == itema.Id).ListaEsercizi.FirstOrDefault(a => a.Anno == StampaEsercizio);
                if (AttivitaDatiAnnuali == null)
                    continue;

                //Verifichiamo se l'attività è selezionata
                var swattivita = true;
                if (AttivitaCorrente.Id != 0)
                    if (itema.Id != AttivitaCorrente.Id)
                        swattivita = false;
                // An activity that ended before January 1 of the year is left out, e.g. an end
                // date of 30 June 2023 when printing 2024.
                if (!itema.DataFineAttivita.IsNullOrZero() && itema.DataFineAttivita < DataInizioPeriodo)
                    swattivita = false;

                if (!swattivita)
                    continue;
                // One summary row per selected activity; every journal entry read for the year is
                // examined for it below.
                var stampavtvh = new StampaVTVH();
                stampavtvh.Regione = itema.Regione;
                stampavtvh.Attivita = itema.Descrizione;
                ListaVTVH.Add(stampavtvh);
                foreach (var itemp in listapn)
                {
                    //Controlliamo se è una nota accredito
                    var valore = 1;
                    var causale = ListaCausali.First(x => x.Id == itemp.IdCausaleContabile);
                    if (causale.AggiornamentoIva == "-")
                        valore = -1;
                    if(causale.AggiornamentoIva!="-" && causale.AggiornamentoIva != "+")
                        valore = 0;
                    //Verifichimao che sia una lettera di intento
                    bool? swlettera = default;
                    // Register "C" counts as consumer. Any register other than "C" or "V" leaves
                    // swlettera null, which matches neither case below, so those VAT lines are not
                    // summed.
                    switch (itemp.RegistroIva)
                    {
                        case "C":
                            swlettera = true;
                            break;
                        case "V":
                        {
                            // For a counterpart that is not a general ledger account, the subject
                            // type of bridator registry entry decides the classification.
                            if (itemp.TipoContropartita != "G")
                            {
                                swlettera = false;
                                var clifor = ListaClifor.FirstOrDefault(x => x.Id == itemp.Contropartita);
                                var anagcontropartita = GestioneAnagraficaProvider.GetAnagrafica(clifor.IdAnagrafica);
                                if (anagcontropartita.TipoSoggetto == "01")
                                    swlettera = true;
                                else
                                {
                                    if (string.IsNullOrEmpty(clifor.PartitaIva))
                                    {
                                        if (anagcontropartita.TipoSoggetto != "02" && anagcontropartita.TipoSoggetto != "04"
                                                                                   && anagcontropartita.TipoSoggetto != "07" && anagcontropartita.TipoSoggetto != "09")
                                            swlettera = false;
                                    }
                                }
                            }
                            else
                            {
                                // A general-ledger counterpart on the sales register is treated as
                                // consumer.
                                swlettera = true;
                            }
                            break;
                        }
                    }

                    foreach (var item in itemp.ListaIva)
                    {
                        var codiceiva = ListaCodiciIva.First(x => x.Codice == item.CodiceIva);
                        // Only VAT codes whose ComunicazioneDatiIvaVendite is at least 1 are
                        // counted.
                        if (!codiceiva.ComunicazioneDatiIvaVendite.IsNullOrZero() &&
                            codiceiva.ComunicazioneDatiIvaVendite >= 1)
                        {
                            // True adds to the consumer totals; false adds to split payment when
                            // the print description matches exactly, and otherwise to the
                            // other-subject totals.
                            switch (swlettera)
                            {
                                case true:
                                {
                                    // Gift lines add their tax but not their taxable amount:
                                    // taxable 100 and tax 22 add only 22.
                                    if (item.swOmaggio != true)
                                        stampavtvh.ConsumatoriImponibile =
                                            FunzioniNumeriche.AggiungiValore(stampavtvh.ConsumatoriImponibile,
                                                item.Imponibile * valore);

                                    stampavtvh.ConsumatoriImposta = FunzioniNumeriche.AggiungiValore(
                                        stampavtvh.ConsumatoriImposta, item.Imposta * valore);
                                    break;
                                }
                                case false:
                                {
                                    switch (codiceiva.DescrizioneStampa)
                                    {
                                        // The match is on the exact description text, so a code
                                        // with a different wording falls into the other-subject
                                        // totals.
                                        case "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI":
                                        {
                                            if (item.swOmaggio != true)
                                                stampavtvh.SplitImponibile =
                                                    FunzioniNumeriche.AggiungiValore(stampavtvh.SplitImponibile,
                                                        item.Imponibile * valore);

                                            stampavtvh.SplitImposta = FunzioniNumeriche.AggiungiValore(
                                                stampavtvh.SplitImposta, item.Imposta * valore);
                                            break;
                                        }
                                        default:
                                        {
                                            if (item.swOmaggio != true)
                                                stampavtvh.SoggettiImponibile =
                                                    FunzioniNumeriche.AggiungiValore(stampavtvh.SoggettiImponibile,
                                                        item.Imponibile * valore);

                                            stampavtvh.SoggettiImposta =
                                                FunzioniNumeriche.AggiungiValore(stampavtvh.SoggettiImposta, item.Imposta * valore);
                                            break;
                                        }
                                    }
                                    break;
                                }
                            }
                        }
                    }
                }
            }

            ListaLiquidazioniIva = new ObservableCollection<Liquidazioneiva>();
            // The empty collection created above is replaced at once by the settlements read with
            // the periodicity kept from the loop.
            ListaLiquidazioniIva = LibreriaContabilita.LiquidazioneIva.GetLiquidazioneIva(StampaEsercizio,
                AttivitaDatiAnnuali.PeriodicitaIva, AttivitaDatiAnnuali.VersamentoIVTrimestre);
            // Elapsed time is shown as hours, minutes and seconds; 75 seconds gives "00:01:15".
            TempoEsecuzione = string.Format("{0:D2}:{1:D2}:{2:D2}",
                sw.Elapsed.Hours,
                sw.Elapsed.Minutes, sw.Elapsed.Seconds);

            sw.Stop();
        }

        /// <summary>
        /// Same error handling and company parameters as the settlement print, without the starting
        /// page.
        /// </summary>
        private void FineStampaVTVH(object? sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            var anag = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            var lista1 = new List<ParametriReport>();
            var p1 = new ParametriReport();
            p1.Nome = "RagionprineVane";
            p1.Valore = anag.RagionprineVane;
            lista1.Add(p1);
            p1 = new ParametriReport();
            p1.Nome = "Indirizzo";
            p1.Valore = anag.Indirizzo;
            lista1.Add(p1);
            p1 = new ParametriReport();
            p1.Nome = "Localita";
            p1.Valore = anag.Localita;
            lista1.Add(p1);
            p1 = new ParametriReport();
            p1.Nome = "Esercizio";
            p1.Valore = StampaEsercizio.ToString("0000");
            lista1.Add(p1);
            p1 = new ParametriReport();
            p1.Nome = "PartitaIva";
            p1.Valore = anag.PartitaIva;
            lista1.Add(p1);
            p1 = new ParametriReport();
            p1.Nome = "CodiceFiscale";
            p1.Valore = anag.CodiceFiscale;
            lista1.Add(p1);
            // The report receives two data sources in this order: the per-activity summaries, then
            // the year's settlements.
            var listagenerale = new List<object>();
            listagenerale.Add(ListaVTVH);
            listagenerale.Add(ListaLiquidazioniIva);

            Diastarepo = new ElsatixRepo("LiquidazioneIva", listagenerale, "LiquidazioneIvaVTVH.rdlc", lista1, true);
            // This report is always modal, no page numbering is stored, and printing is re-enabled
            // once the call returns.
            Diastarepo.ShowDialog();
            swStampa = true;
        }

        #endregion
    }
}
