/*
 * Works out the month range, tax code and payment month for the selected VAT settlement period,
 * loads the matching previous and current settlement records, and runs the VAT calculation on a
 * background worker. ctrPeriodo has to run before InizioCalcolo, because the calculation reads
 * MeseIniziale, MeseFinale and AnnoRegiva from it, and InizioCalcolo does nothing while AnnoRegiva
 * is 0. The worker reads ledger entries, checks acquisitions, moves EU entries onto the sales
 * register, builds VAT totals per activity, and then calls StampaTotaliIva and
 * AggiornaLiquidazione. Tax credits edited in the dialog or one at a time keep
 * LiquidazioneIva.CreditiImposta equal to the sum of their ImportoUsato. All methods share state
 * through properties such as LiquidazioneIva, DatiLiquidazione, ListaLiquidazioniIva and
 * AttivitaDatiAnnuali.
 */
using Libreria;
using Libreria.GestioneTabelle;
using LiquidazioneIva.DataAccess;
using LiquidazioneIva.Model;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using LibreriaMagazzino;
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using System.Windows.Controls;

namespace LiquidazioneIva.VVModel
{
    public partial class LiquidazioneIvaVVM : INotifyPropertyChanged
    {

        #region MethodCalled
        /// <summary>
        /// Derives the period for StampaPeriodo: the month range, the previous month, the tax code
        /// and the payment month and year. It then loads the previous and current settlements, the
        /// opening credit and the tax credits for that period. Everything is reset first, so a
        /// value from an earlier selection can't leak into this one.
        /// </summary>
        internal void ctrPeriodo()
        {
            MeseIniziale = 0;
            MeseFinale = 0;
            MesePrecedente = 0;
            AnnoRegiva = StampaEsercizio;
            CodiceTributo = 0;
            swCreditiImposta = true;
            DatiLiquidazione = new DatiLiquidazione();
            LiquidazionePrecedente = new Liquidazioneiva();
            LiquidazioneIva = new Liquidazioneiva();

            // Default is monthly: StampaPeriodo is the month. For example, 5 gives months 5..5,
            // previous month 4 and code 6005.
            MeseIniziale = StampaPeriodo;
            MeseFinale = StampaPeriodo;
            MesePrecedente = StampaPeriodo - 1;

            CodiceTributo = 6000 + StampaPeriodo;
            // Quarterly filing widens the range by two months and adds 30 to the code.
            // StampaPeriodo 1 gives months 1..3 and code 6031, which is why no case for the first
            // quarter is needed below.
            if (AttivitaDatiAnnuali.PeriodicitaIva == "T")
            {
                MeseFinale = MeseFinale + 2;
                CodiceTributo = CodiceTributo + 30;
            }

            // First throws if ListaPeriodo has no entry with this Id. Cases match the description
            // text exactly, including the double spaces in "II  Trimestre" and "IV  Trimestre"; an
            // unmatched label keeps the defaults computed above.
            switch (ListaPeriodo.First(x => x.Id == StampaPeriodo).Descrizione)
            {
                // Mensile 
                case "Iniziale":
                    if (AttivitaDatiAnnuali.PeriodicitaIva == "M")
                    {
                        // With outsourced bookkeeping past bridator first year, the "Iniziale" period
                        // settles December of the previous register year, so AnnoRegiva is moved
                        // back one year.
                        if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true && AttivitaDatiAnnuali.PrimoAnnoContabilitaPressoTerzi != true)
                        {
                            MeseIniziale = 12;
                            MeseFinale = 12;
                            AnnoRegiva--;
                        }
                        // Monthly "Iniziale" has no previous settlement to read.
                        MesePrecedente = 0;
                    }
                    break;
                // With outsourced bookkeeping each month settles the month before its label. Here
                // MesePrecedente keeps StampaPeriodo - 1.
                case "Febbraio":
                    if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true)
                    {
                        MeseIniziale -= 1;
                        MeseFinale -= 1;
                    }
                    break;
                // From Marzo on, MesePrecedente is set to a fixed month, two below the month in
                // the label, to match the shifted range.
                case "Marzo":
                    if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true)
                    {
                        MeseIniziale -= 1;
                        MeseFinale -= 1;
                        MesePrecedente = 1;
                    }
                    break;
                case "Aprile":
                    if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true)
                    {
                        MeseIniziale -= 1;
                        MeseFinale -= 1;
                        MesePrecedente = 2;
                    }
                    break;
                case "Maggio":
                    if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true)
                    {
                        MeseIniziale -= 1;
                        MeseFinale -= 1;
                        MesePrecedente = 3;
                    }
                    break;
                case "Giugno":
                    if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true)
                    {
                        MeseIniziale -= 1;
                        MeseFinale -= 1;
                        MesePrecedente = 4;
                    }
                    break;
                case "Luglio":
                    if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true)
                    {
                        MeseIniziale -= 1;
                        MeseFinale -= 1;
                        MesePrecedente = 5;
                    }
                    break;
                case "Agosto":
                    if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true)
                    {
                        MeseIniziale -= 1;
                        MeseFinale -= 1;
                        MesePrecedente = 6;
                    }
                    break;
                case "Settembre":
                    if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true)
                    {
                        MeseIniziale -= 1;
                        MeseFinale -= 1;
                        MesePrecedente = 7;
                    }
                    break;
                case "Ottobre":
                    if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true)
                    {
                        MeseIniziale -= 1;
                        MeseFinale -= 1;
                        MesePrecedente = 8;
                    }
                    break;
                case "Novembre":
                    if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true)
                    {
                        MeseIniziale -= 1;
                        MeseFinale -= 1;
                        MesePrecedente = 9;
                    }
                    break;
                case "Dicembre":
                    if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true)
                    {
                        MeseIniziale -= 1;
                        MeseFinale -= 1;
                        MesePrecedente = 10;
                    }
                    break;
                // Trimestrale
                case "II  Trimestre":
                    MeseIniziale = 4;
                    MeseFinale = 6;
                    CodiceTributo = 6032;
                    MesePrecedente = 3;
                    break;
                case "III Trimestre":
                    MeseIniziale = 7;
                    MeseFinale = 9;
                    CodiceTributo = 6033;
                    MesePrecedente = 6;
                    break;
                case "IV  Trimestre":
                    MeseIniziale = 10;
                    MeseFinale = 12;
                    CodiceTributo = 6034;
                    MesePrecedente = 9;
                    break;
                // The "20 Dicembre" period uses bridator own codes: 6013 for monthly filers covering
                // December, and 6035 for quarterly filers covering October to December.
                case "20 Dicembre":
                    if (AttivitaDatiAnnuali.PeriodicitaIva == "M")
                    {
                        MeseIniziale = 12;
                        MeseFinale = 12;
                        CodiceTributo = 6013;
                        MesePrecedente = 11;
                    }
                    else
                    {
                        MeseIniziale = 10;
                        MeseFinale = 12;
                        CodiceTributo = 6035;
                        MesePrecedente = 9;
                    }
                    break;
                // The annual settlement covers the whole year under code 6099 and reads no
                // previous settlement.
                case "Finale":
                    MeseIniziale = 1;
                    MeseFinale = 12;
                    CodiceTributo = 6099;
                    MesePrecedente = 0;
                    break;
                default:
                    break;

            }

            // Monthly payments are due in MeseFinale itself. Quarterly payments move one month
            // later, and a December end wraps to January of the next year: months 7..9 give
            // MeseTributo 10, and months 10..12 give 1 with AnnoTributo = StampaEsercizio + 1. The
            // guard skips this when MeseFinale is above 12.
            MeseTributo = MeseFinale;
            AnnoTributo = StampaEsercizio;
            if (MeseTributo <= 12)
            {
                if (AttivitaDatiAnnuali.PeriodicitaIva == "T")
                {
                    MeseTributo++;
                    if (MeseFinale == 12)
                    {
                        MeseTributo = 1;
                        AnnoTributo++;
                    }
                }
            }

            // Leggo Liquidazione precedente
            if (MeseIniziale > 1)
            {
                // Only read when the range starts after January. Otherwise LiquidazionePrecedente
                // stays the empty record created above. A missing month also gets an empty record,
                // so the next line can read its fields.
                LiquidazionePrecedente = ListaLiquidazioniIva.FirstOrDefault(x => x.Mese == MesePrecedente);
                if (LiquidazionePrecedente == null)
                    LiquidazionePrecedente = new Liquidazioneiva();
            }

            // Carries the previous travel-agency credit or debit forward into this calculation,
            // but only when it is set and not zero.
            if (!LiquidazionePrecedente.CreditoDebitoAgenziaViaggi.IsNullOrZero())
                DatiLiquidazione.CreditoCostoPrecedente = LiquidazionePrecedente.CreditoDebitoAgenziaViaggi.Value;

            // Leggo Liquidazione Corrente
            if (StampaPeriodo == 13)
                LiquidazioneIva = ListaLiquidazioniIva.FirstOrDefault(x => x.Mese == 13);
            else
                LiquidazioneIva = ListaLiquidazioniIva.FirstOrDefault(x => x.Mese == MeseFinale);

            // The annual settlement is stored under Mese 13 and every other one under the last
            // month of its range, so a quarter is found by its third month. When none exists, a
            // new record is built for the current company and marked swNuovo.
            if (LiquidazioneIva == null)
            {
                LiquidazioneIva = new Liquidazioneiva();
                LiquidazioneIva.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
                LiquidazioneIva.Esercizio = StampaEsercizio;
                if (StampaPeriodo == 13)
                    LiquidazioneIva.Mese = 13;
                else
                    LiquidazioneIva.Mese = MeseFinale;
                LiquidazioneIva.swNuovo = true;
            }

            // The opening credit is read for the year from the 6099 record with month 0, type "T"
            // and kind "CI".
            DatiLiquidazione.CreditoIvaIniziale = LibreriaContabilita.LiquidazioneIva.LeggiTributo(StampaEsercizio, 0, "T", 6099, "CI");
            CreditoIvaIniziale = DatiLiquidazione.CreditoIvaIniziale;

            // The final settlement rebuilds its adjustment and unpaid VAT totals from the monthly
            // records (Mese 1..12). Mese 13 and higher are left out, so the annual record is never
            // added into itself. The nullable totals restart from null and build up through
            // AggiungiValore; the credit/debit splits restart from 0.
            if (StampaPeriodo == MeseLiquidazioneFinale)
            {
                LiquidazioneIva.VariazioneImposta = null;
                LiquidazioneIva.VariazioneImpostaCredito = 0;
                LiquidazioneIva.VariazioneImpostaDebito = 0;
                LiquidazioneIva.IvaNonVersata = null;
                LiquidazioneIva.IvaNonVersataCredito = 0;
                LiquidazioneIva.IvaNonVersataDebito = 0;

                foreach (Liquidazioneiva de in ListaLiquidazioniIva!.Where(x => x.Mese <= 12))
                {
                    LiquidazioneIva.VariazioneImposta = LiquidazioneIva.VariazioneImposta.AggiungiValore(de.VariazioneImposta);
                    LiquidazioneIva.VariazioneImpostaCredito += de.VariazioneImpostaCredito;
                    LiquidazioneIva.VariazioneImpostaDebito += de.VariazioneImpostaDebito;
                    LiquidazioneIva.IvaNonVersata = LiquidazioneIva.IvaNonVersata.AggiungiValore(de.IvaNonVersata);
                    LiquidazioneIva.IvaNonVersataCredito += de.IvaNonVersataCredito;
                    LiquidazioneIva.IvaNonVersataDebito += de.IvaNonVersataDebito;
                }

                LiquidazioneIva.CreditoIvaIniziale = DatiLiquidazione.CreditoIvaIniziale;

            }
            DatiLiquidazione.CreditoIvaInizialeUtilizzabile = LibreriaContabilita.LiquidazioneIva.LeggiTributo6099(StampaEsercizio);

            // Only a new, non-final settlement takes the usable opening credit. A saved one keeps
            // bridator stored value.
            if (LiquidazioneIva.swNuovo == true && StampaPeriodo != MeseLiquidazioneFinale)
                LiquidazioneIva.CreditoIvaIniziale = DatiLiquidazione.CreditoIvaInizialeUtilizzabile;

            // Reads the payment record for the payment month, payment year and code computed
            // above. Its Id links the tax credits below.
            Tributo = LibreriaContabilita.LiquidazioneIva.LeggiTributo(AnnoTributo, MeseTributo, CodiceTributo);

            // The final period reads the year's credits with 0 in place of a payment Id. Other
            // periods read only the credits tied to this period's payment.
            if (StampaPeriodo == MeseLiquidazioneFinale)
                ListaCrediti = LibreriaContabilita.LiquidazioneIva.LeggiCreditiImposta(StampaEsercizio, 0);
            else
                ListaCrediti = LibreriaContabilita.LiquidazioneIva.LeggiCreditiImposta(StampaEsercizio, Tributo.Id);
            // Sum over nullable decimals skips nulls and yields 0 for an empty list, so .Value
            // always has a value.
            LiquidazioneIva.CreditiImposta = ListaCrediti.Sum(x => x.ImportoUsato).Value;

            // Credit editing is turned off when there are no credits or the period is the final
            // one.
            if (ListaCrediti.Count() == 0 || StampaPeriodo == MeseLiquidazioneFinale)
                swCreditiImposta = false;
        }

        
        /// <summary>
        /// Opens the tax-credit dialog modally on this view model, so edits made there go straight
        /// into LiquidazioneIva and ListaCrediti.
        /// </summary>
        internal void RichiamoCreditoImposta()
        {
           WPFLiquidazioneIvaCreditoImposta LIWPFC = new WPFLiquidazioneIvaCreditoImposta(this);
           
           LIWPFC.ShowDialog();
        }

        /// <summary>
        /// Replaces, rather than adds to, the amount of one credit used in this settlement. The old
        /// ImportoUsato is first taken out of both the credit's ImportoUtilizzato and the
        /// settlement total. Example: Importo 1000 and ImportoUtilizzato 600, of which 200 is used
        /// here; after the undo 400 is used and 600 remains. Entering 250 then gives
        /// ImportoUtilizzato 650, and CreditiImposta goes down by 200 and up by 250.
        /// </summary>
        internal void RichiamoCreditoImposta(object creditoselezionato)
        {
            CreditiImposta cr = new CreditiImposta();
            cr = creditoselezionato as CreditiImposta;
           
            if(!cr.ImportoUsato.IsNullOrZero())
            {
                cr.ImportoUtilizzato = cr.ImportoUtilizzato.SottraiValore(cr.ImportoUsato);
                LiquidazioneIva.CreditiImposta -= cr.ImportoUsato!.Value;
            }

            // Remaining credit = Importo minus everything already used elsewhere.
            decimal? creditoRimanente = cr.Importo;
            creditoRimanente = creditoRimanente.SottraiValore(cr.ImportoUtilizzato);
            // The prompt opens with the current ImportoUsato as its default value.
            decimal d = Convert.ToDecimal(VarieMagazzino.InputDecimali("Importo credito", cr.ImportoUsato!.Value, 2, 8).Value);
          
            // Going over the remaining credit only needs confirmation. Answering No returns before
            // the new amount is stored.
            if (Convert.ToDecimal(d) > creditoRimanente)
            {
                if (MessageBox.Show("Importo maggiore credito utilizzabile. Confermi? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
            }

            cr.ImportoUsato = d;
            cr.ImportoUtilizzato = cr.ImportoUtilizzato.AggiungiValore(cr.ImportoUsato);
            LiquidazioneIva.CreditiImposta += cr.ImportoUsato!.Value;
        }

        /// <summary>
        /// Deletes the shown settlement only if it was saved (Id != 0) and the user confirms; the
        /// prompt defaults to No. The related payment record is then removed too.
        /// </summary>
        internal void CancellaLiquidazione()
        {
            if (LiquidazioneIva != null && LiquidazioneIva.Id != 0)
            {
                if (MessageBox.Show("Confermi la cancellazione della liquidazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    LibreriaContabilita.LiquidazioneIva.Cancella(LiquidazioneIva);

                    // For annual settlements of years up to 2015, the Mese 14 record is deleted as
                    // well.
                    if (LiquidazioneIva.Mese == 13 && StampaEsercizio <= 2015)
                    {
                        Liquidazioneiva la = ListaLiquidazioniIva.FirstOrDefault(x => x.Mese == 14);
                        LibreriaContabilita.LiquidazioneIva.Cancella(la);
                    }

                    // The payment record is found from the year, the period, the filing frequency,
                    // the fourth-quarter payment setting and the settlement's final result.
                    LibreriaContabilita.LiquidazioneIva.CancellaTributo(StampaEsercizio, StampaPeriodo, AttivitaDatiAnnuali.PeriodicitaIva, AttivitaDatiAnnuali.VersamentoIVTrimestre, LiquidazioneIva.RisultatoFinale);

                    UCLI.txtEsercizio.Focus();

                }
            }
        }
        #endregion

        #region Metodi Base
        /// <summary>
        /// Notifies bound views that a property changed. Nothing is raised when no handler is
        /// attached.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        /// <summary>
        /// Printing runs the full calculation; the worker's completion handler then carries on from
        /// there.
        /// </summary>
        internal void Stampa()
        {
            InizioCalcolo();
        }

        internal void InizioCalcolo()
        {
            // AnnoRegiva stays 0 until ctrPeriodo has run, so no period means no calculation.
            if (AnnoRegiva == 0)
                return;
            // The minimum payable VAT depends on the year: 25.82 up to 2023 and 100 after. It is
            // set on the shared DgContabilita before the worker starts, so the calculation reads
            // the right threshold.
            if (StampaEsercizio <= 2023)
                DgContabilita.ImportoMinimoVersamentoIva = 25.82M;
            else
                DgContabilita.ImportoMinimoVersamentoIva = 100;
            swStampa = false;
            // CalcoloLiquidazioneIva runs on a worker thread. FineCalcoloLiquidazioneIva runs when
            // it ends, on the UI thread when this is called from there.
            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += new DoWorkEventHandler(CalcoloLiquidazioneIva);
            bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineCalcoloLiquidazioneIva);
            bw.RunWorkerAsync();
        }

        /// <summary>
        /// Worker body. CalcoloStampa collects progress lines, and ListaStampa and Pagina are reset
        /// for a new printout.
        /// </summary>
        private void CalcoloLiquidazioneIva(object sender, DoWorkEventArgs e)
        {
            Stopwatch sw = new Stopwatch();
            sw.Start();
            CalcoloStampa = string.Empty;

            ListaStampa = new ObservableCollection<DatiStampa>();
            Pagina = 0;

            switch (StampaPeriodo)
            {
                case 1:
                case 2:
                case 3:
                case 4:
                case 5:
                case 6:
                case 7:
                case 8:
                case 9:
                case 10:
                case 11:
                    // Periods 1..11 run from the first day of MeseIniziale to the last day of
                    // MeseFinale, found as the day before the first of the next month. Months 4..6
                    // give 1 April to 30 June.
                    DataInizioPeriodo = new DateTime(AnnoRegiva, MeseIniziale, 1);
                    if (MeseFinale != 12)
                    {
                        DateTime dt = new DateTime(AnnoRegiva, MeseFinale + 1, 1);
                        DataFinePeriodo = dt.AddDays(-1);
                    }
                    else
                        DataFinePeriodo = new DateTime(AnnoRegiva, 12, 31);
                    break;
                // Period 12 always ends on 31 December.
                case 12:
                    DataInizioPeriodo = new DateTime(AnnoRegiva, MeseIniziale, 1);
                    DataFinePeriodo = new DateTime(AnnoRegiva, 12, 31);
                    break;
                case 13:
                    DataInizioPeriodo = new DateTime(AnnoRegiva, 1, 1);
                    DataFinePeriodo = new DateTime(AnnoRegiva, 12, 31);
                    break;
                // Period 99 stops at 20 December. Any other period value leaves the dates from the
                // previous run.
                case 99:
                    DataInizioPeriodo = new DateTime(AnnoRegiva, MeseIniziale, 1);
                    DataFinePeriodo = new DateTime(AnnoRegiva, 12, 20);
                    break;
            }

            TotaliIva = new ObservableCollection<TotaliIva>();

            CalcoloStampa += "Lettura dati" + Environment.NewLine;

            ObservableCollection<Primanota> lstPN = new ObservableCollection<Primanota>();
            // With outsourced bookkeeping past bridator first year, entries are read for the shifted
            // period in AnnoRegiva. Otherwise the whole fiscal year is read, and the period is
            // applied later.
            if (AttivitaDatiAnnuali.ContabilitaPressoTerzi == true && AttivitaDatiAnnuali.PrimoAnnoContabilitaPressoTerzi != true)
                lstPN = MovimentiContabili.ListaPNLiquidazione(AnnoRegiva, DataInizioPeriodo, DataFinePeriodo);
            else
                lstPN = MovimentiContabili.ListaPNLiquidazione(StampaEsercizio, new DateTime(StampaEsercizio, 1, 1), new DateTime(StampaEsercizio, 12, 31));

            // provider.ctrAcquisizioni reports whether the hotel acquisitions for the period are
            // complete. If they aren't, the user may go ahead anyway; that choice is logged with
            // the period name.
            swAcquisizione = provider.ctrAcquisizioni(DataInizioPeriodo, DataFinePeriodo);
            if (swAcquisizione == false)
            {
                if (MessageBox.Show("Confermi calcolo liquidazione senza acquisizioni da hotel completati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Information, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    Libreria.Varie.RegistraLogOperazione("Liquiva-Acq-Contabilità", "Liquidazione senza acquisizioni da hotel completati " + ListaPeriodo.First(x => x.Id == StampaPeriodo).Descrizione);
                    swAcquisizione = true;
                }
            }

            // When acquisitions are incomplete and not confirmed, nothing is calculated, and only
            // the elapsed time below is set.
            if (swAcquisizione == true)
            {
                CalcoloStampa += "Filtro Acquisti/Vendite CEE" + Environment.NewLine;

                lstPN = MovimentiContabili.PNCee(lstPN);

                CalcoloStampa += "Calcolo totali IVA" + Environment.NewLine;

                // EU entries take the EU sectional and protocol numbers and are forced onto the
                // sales register "V", so they also count on the sales side. First needs every
                // entry's causal Id to be in ListaCausali.
                foreach (Primanota pn in lstPN)
                {
                    Causalicontabili ca = ListaCausali.First(x => x.Id == pn.IdCausaleContabile);
                    string RegistroIva = ca.RegistroIVA;
                    if (pn.swRegistrazioneCEE == true)
                    {
                        pn.SezionaleIVA = ca.SezionaleIVACEE;
                        pn.ProtocolloIva = pn.ProtocolloCEEIva;
                        pn.ProtocolloIvaBis = pn.ProtocolloCEEIvaBis;
                        pn.RegistroIva = "V";
                    }
                }

                // Totals run from 1 January of StampaEsercizio up to the period end, and
                // StampaPeriodo is passed along.
                TotaliIva = MovimentiContabili.CalcoloTotaliIva(lstPN, StampaPeriodo, new DateTime(StampaEsercizio, 1, 1), DataFinePeriodo);

                // calcolo attività
                ListaDatiAttivita = new ObservableCollection<DatiLiquidazioneAttivita>();

                // One calculation per real activity (Id 0 skipped). AttivitaDatiAnnuali is
                // reassigned for each activity, so after the loop it holds the last activity's
                // yearly data, or null.
                foreach (Aziendeattivita item in ListaAttivita.Where(x => x.Id != 0))
                {
                    AttivitaDatiAnnuali = ListaAttivita.First(x => x.Id == item.Id).ListaEsercizi.FirstOrDefault(a => a.Anno == StampaEsercizio);
                    if (AttivitaDatiAnnuali != null)
                    {
                        // An activity counts only if it has data for the year, matches
                        // AttivitaCorrente when one is selected, and didn't end before the period
                        // starts.
                        bool conta = true;
                        if (AttivitaCorrente.Id != 0)
                        {
                            if (item.Id != AttivitaCorrente.Id)
                                conta = false;
                        }
                        if (!item.DataFineAttivita.IsNullOrZero())
                            if (item.DataFineAttivita < DataInizioPeriodo)
                                conta = false;

                        if (conta)
                            CalcoloLiquidazioneIva(item, lstPN);
                    }
                }

                // Totals are printed before the settlement is updated from the per-activity
                // results.
                StampaTotaliIva();
                AggiornaLiquidazione();

            }


            // Elapsed time is written as hh:mm:ss from the stopwatch, whether or not the
            // calculation ran.
            TempoEsecuzione = string.Format("{0:D2}:{1:D2}:{2:D2}", sw.Elapsed.Hours, sw.Elapsed.Minutes, sw.Elapsed.Seconds);
            sw.Stop();
        }

    }
}
