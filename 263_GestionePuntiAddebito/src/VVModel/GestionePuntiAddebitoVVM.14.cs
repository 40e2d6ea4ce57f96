/*
 * Helper methods of the charge-point view-model: splitting or merging a table bill, turning a
 * target net amount into a percentage discount, resetting the per-order parameters, leaving pages,
 * applying deposits and suspended items to the till, and picking a charge card. Almost all state
 * is read and written through ParametriGestioneCorrente, and persistence goes through provider.
 * Navigation is a stack of pages in ListaUC. Esci first runs the check that matches the page on
 * top, then pops as many pages as asked. The card selection either waits on a PC/SC NFC reader or
 * shows a dialog, depending on a module check.
 */
using Controlli;
using GestionePuntiAddebito.DataAccess;
using GestionePuntiAddebito.Model;
using GestioneTavoli.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Threading;
using System.Windows;
using PCSC;
using PCSC.Monitoring;

namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        #region helper
        /// <summary>
        /// Merging is allowed only while the detail list is empty; as soon as any line has been
        /// moved there the result is false.
        /// </summary>
        bool CanTavoliDividiContoUnisci()
        {
            if (ListaDividiContoDettaglio.Count() == 0)
                return true;
            else
                return false;
        }
        void TavoliDividiContoUnisci()
        {
            // The whole split list is handed to the provider, then two pages are popped; Esci also
            // runs the check for whichever page is on top before popping.
            provider.UnisciAddebitoDividiConto(ParametriGestioneCorrente, ListaDividiContoTutto);
            Esci(2);
        }
        void TavoliDividiContoScarico()
        {
            // Unloading needs a room or entity on the current record; a null or zero
            // IdPrenotazioniComponenti stops here with only a message, so nothing is closed.
            if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti.IsNullOrZero())
            {
                MessageBox.Show("Attenzione bisogna inserire prima la camera o entità di addebito.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            else
            {
                // The provider unload happens only when no lines were moved to the detail list,
                // but the totals are reset and two pages are closed in either case.
                if (ListaDividiContoDettaglio.Count() == 0)
                    provider.ScaricoAddebitoDividiConto(ParametriGestioneCorrente, ListaDividiContoTutto);
                ParametriGestioneCorrente.TotaleOrdinato = 0;
                ParametriGestioneCorrente.TotaleDividiConto = 0;
                Esci(2);
            }
        }
        /// <summary>
        /// Asks for the net amount to pay and finds the percentage discount that brings the bill
        /// down to it. Example: net 100, no earlier discount, one line of value 100 and quantity 1,
        /// input 80: the percentage is 80.00, so the discount is 20 and the discounted amount is
        /// 20. The remaining 100 - 20 = 80 is not below 80, so ScontoPercentuale becomes 20.
        /// </summary>
        public void TavoliContoScontoDaNetto()
        {
            InputBox iPrezzo = new InputBox("Netto da pagare ", TipoTexbox.Numerico, 20);
            iPrezzo.ShowDialog();
            // Cancelling the input box leaves the till unchanged.
            if (iPrezzo.DialogResult == false)
                return;
            decimal? valore = (decimal?)iPrezzo.Valore;

            // Works only for a non-zero input below a non-zero net; an input equal to or above the
            // net, or zero, changes nothing.
            if (!valore.IsNullOrZero() && !ParametriGestioneCorrente.CassaCorrente.NettoAPagare.IsNullOrZero() && valore < ParametriGestioneCorrente.CassaCorrente.NettoAPagare)
            {
                // An existing amount discount is added back into NettoAPagare first, so the
                // percentage is measured against the undiscounted net.
                if (!ParametriGestioneCorrente.CassaCorrente.Sconto.IsNullOrZero())
                {
                    //riporto al valore precedente
                    ParametriGestioneCorrente.CassaCorrente.NettoAPagare = ParametriGestioneCorrente.CassaCorrente.NettoAPagare + ParametriGestioneCorrente.CassaCorrente.Sconto.GetValueOrDefault();
                }
                //riporto a percentuale
                decimal valoreinp100 = Math.Round((decimal)(valore * 100) / ParametriGestioneCorrente.CassaCorrente.NettoAPagare.GetValueOrDefault(), 2);                   //inserito valore in percentuale
                // The discount is the complement of the share the input represents, e.g. 75 of 120
                // gives 62.50, so the discount is 37.50.
                decimal sconto = 100 - valoreinp100;
                //stesso sconto passo in percentuale
                decimal importosenzascontoperc = 0;
                // Covers are discounted per unit, with rounding to two decimals, then multiplied
                // by their number; the test is on CopertiImporto while the amount uses the unit
                // price.
                if (!ParametriGestioneCorrente.CassaCorrente.CopertiImporto.IsNullOrZero())
                    importosenzascontoperc = Math.Round((decimal)((decimal)(ParametriGestioneCorrente.CassaCorrente.CopertiImportoUnitario.GetValueOrDefault() * sconto) / 100), 2) * (decimal)ParametriGestioneCorrente.CassaCorrente.CopertiNumero.GetValueOrDefault();
                // The service charge is discounted as a single amount, rounded to two decimals.
                if (!ParametriGestioneCorrente.CassaCorrente.Servizio.IsNullOrZero())
                    importosenzascontoperc += Math.Round((decimal)(((decimal)(ParametriGestioneCorrente.CassaCorrente.Servizio.GetValueOrDefault()) * sconto) / 100), 2);
                // Each charge line is discounted per unit value with rounding, then multiplied by
                // its quantity and rounded again, so the sum can differ by cents from a discount
                // on the total.
                foreach(Addebiti addebito in ParametriGestioneCorrente.CassaCorrente.ListaAddebiti)
                    importosenzascontoperc += Math.Round((decimal)((decimal)(Math.Round((decimal)(addebito.Valore * sconto) / 100, 2) * addebito.Quantita)), 2);
                //a questo punto calcolo l'importo con quello sconto in percntuale più i costi non addebiti (coperti e servizio)
                decimal importopercalcolareresto = ParametriGestioneCorrente.CassaCorrente.NettoAPagare.GetValueOrDefault() - importosenzascontoperc;
                //arrivo al resto
                while(importopercalcolareresto < valore)
                {
                    //tolgo lo sconto di 0.01
                    sconto -= (decimal)0.01;
                    //stesso sconto passo in percentuale
                    importosenzascontoperc = 0;
                    // Same computation as before the loop with the discount lowered by 0.01;
                    // repeating it until the net minus the discount amount reaches the input means
                    // the resulting net is never below what was typed. At a zero discount the
                    // remainder equals the full net, which is above the input, so the loop ends.
                    if (!ParametriGestioneCorrente.CassaCorrente.CopertiImporto.IsNullOrZero())
                        importosenzascontoperc = Math.Round((decimal)((decimal)(ParametriGestioneCorrente.CassaCorrente.CopertiImportoUnitario.GetValueOrDefault() * sconto) / 100), 2) * (decimal)ParametriGestioneCorrente.CassaCorrente.CopertiNumero.GetValueOrDefault();
                    if (!ParametriGestioneCorrente.CassaCorrente.Servizio.IsNullOrZero())
                        importosenzascontoperc += Math.Round((decimal)(((decimal)(ParametriGestioneCorrente.CassaCorrente.Servizio.GetValueOrDefault()) * sconto) / 100), 2);
                    foreach (Addebiti addebito in ParametriGestioneCorrente.CassaCorrente.ListaAddebiti)
                        importosenzascontoperc += Math.Round((decimal)((decimal)(Math.Round((decimal)(addebito.Valore * sconto) / 100, 2) * addebito.Quantita)), 2);
                    importopercalcolareresto = ParametriGestioneCorrente.CassaCorrente.NettoAPagare.GetValueOrDefault() - importosenzascontoperc;
                }
                // Only the percentage is stored here; the discount amount itself is not written by
                // this method.
                ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale = sconto;
            }
        }
        /// <summary>
        /// Starts an even split with an empty result list and zero parts, then opens the page where
        /// the number of parts is entered.
        /// </summary>
        void TavoliDividiContoPari()
        {
            ListaDividiContoPari = new ObservableCollection<Tabelle>();
            ParametriGestioneCorrente.TotaleDividiContoPer = 0;  
            InfoPage.VediPage<UCGestionePuntiAddebitoTavoliContoDividiPari>(ListaUC, this);
        }
        void TavoliDividiContoPariDividi()
        {
            ListaDividiContoPari = new ObservableCollection<Tabelle>();
            // An even split needs at least two parts; zero, empty or one leaves the list empty.
            // Lines are grouped by Id, and each group keeps the price of bridator first line.
            if (!ParametriGestioneCorrente.TotaleDividiContoPer.IsNullOrZero() && ParametriGestioneCorrente.TotaleDividiContoPer > 1)
            {
                //ciclo tutte le quote

                Tabelle t = new Tabelle();
                //ciclo tutti i prodotti
                //arrotondo per difetto per ciclare i prodotti
                var listaper = from line in ListaDividiContoTutto
                       group line by line.Id into g
                       select new cc<decimal, decimal>((decimal)g.First().Valore,(decimal)g.Sum(z => z.Quantita));
               
                // Every group other than the first receives the same amount: each product's
                // quantity divided by the number of parts, rounded to two decimals, then
                // multiplied by bridator price.
                for (int i = 1; i <= ParametriGestioneCorrente.TotaleDividiContoPer; i++)
                {
                    // One row per part; the row's label is numbered from 1.
                    t = new Tabelle();
                    t.Descrizione = "RAGGRUPPAMENTO " + i.ToString("0");
                    decimal Totinterno = 0;
                    foreach(cc<decimal,decimal> g in listaper)
                        Totinterno += Math.Round((decimal)((decimal)g.Quantita / ParametriGestioneCorrente.TotaleDividiContoPer), 2) * g.Valore;
                    // The "#.00" format drops a leading zero, so 0.5 is shown as ".50" and zero as
                    // ".00".
                    t.Codice = Totinterno.ToString("#.00");
                    ListaDividiContoPari.Add(t);
                }

                // This total is computed without rounding, so a share such as 1/3 keeps all bridator
                // decimals. When the shares multiplied back do not match the ordered total, the
                // first group takes up the rounding difference.
                decimal tt = ListaDividiContoTutto.Sum(z => (z.Quantita/ParametriGestioneCorrente.TotaleDividiContoPer) * z.Valore);
                // The unrounded per-part total multiplied back is compared with TotaleOrdinato;
                // any mismatch triggers the correction of the first row.
                if ((tt * ParametriGestioneCorrente.TotaleDividiContoPer) != ParametriGestioneCorrente.TotaleOrdinato)
                {
                    decimal totscaricare = 0;
                    decimal quota = 0;
                    foreach (cc<decimal, decimal> g in listaper)
                    {
                        // For a non-zero rounded share and more than one part, dividing the share
                        // again never equals the share, so the first row's quantity becomes the
                        // remainder. Example: quantity 1 in 3 parts gives a share of 0.33, and the
                        // remainder is 1 - 0.33 * 2 = 0.34; at price 10 the rows show 3.40, 3.30
                        // and 3.30, which total 10.00.
                        quota = Math.Round((decimal)((decimal)g.Quantita / ParametriGestioneCorrente.TotaleDividiContoPer), 2);
                        if (quota/ParametriGestioneCorrente.TotaleDividiContoPer != (Math.Round((decimal)((decimal)g.Quantita / ParametriGestioneCorrente.TotaleDividiContoPer), 2)))
                            quota = g.Quantita - Math.Round((decimal)((decimal)g.Quantita / ParametriGestioneCorrente.TotaleDividiContoPer), 2)* (ParametriGestioneCorrente.TotaleDividiContoPer - 1);
                        totscaricare += quota * g.Valore;
                    }
                    // The list holds at least two rows here because more than one part is
                    // required, so FirstOrDefault finds a row.
                    ListaDividiContoPari.FirstOrDefault().Codice = totscaricare.ToString("#.00");
                }
            }
        }
        void TavoliDividiContoPariConferma()
        {
            // The question defaults to No; only an explicit Yes on a non-empty split reaches the
            // provider, which then closes three pages.
            if (MessageBox.Show("Confermi la creazione dei conti?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (ListaDividiContoPari.Count() == 0)
                return;
            provider.AggiornaAddebitoDividiContoPari(ParametriGestioneCorrente);
            Esci(3);
        }
        void InizializzaParametriGestione()
        {
            // The working date is reloaded from the provider only when the stored one is earlier
            // than today.
            if (ParametriGestioneCorrente.DataLavoro < DateTime.Today)
                ParametriGestioneCorrente.DataLavoro = provider.CaricaDataLavoro();

            ParametriGestioneCorrente.CameraCorrente = String.Empty;
            ParametriGestioneCorrente.ListaOspitiCamera = new ObservableCollection<Ospiti>();
            ParametriGestioneCorrente.OspiteCamera = null;
            ParametriGestioneCorrente.EntitaCorrente = null;
            ParametriGestioneCorrente.RepartoCorrente = null;
            ParametriGestioneCorrente.TotaleOrdinato = 0;

            ParametriGestioneCorrente.NumeroBuono = 0;
            ParametriGestioneCorrente.NumeroComanda = 0;
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente = new GestionePuntiAddebito.Model.GestionePuntiAddebito();
            // The registration time combines the working date with the current clock time.
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.DataRegistrazione = ParametriGestioneCorrente.DataLavoro.Add(DateTime.Now.TimeOfDay);
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPuntiAddebito = ParametriGestioneCorrente.PuntoAddebitoCorrente.Id;
            // Defaults before the time-of-day check: state "A" and meal code "U", which is kept if
            // no window below matches.
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Stato = "A";
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Pasto = "U";
            System.TimeSpan ora = DateTime.Now.TimeOfDay;
            // From 04:00 to 11:30 the code is "B". The later checks can override this; at exactly
            // 04:00 the "D" test also holds and wins because it runs last.
            if (ora >= new TimeSpan(4, 0, 0) && ora <= new TimeSpan(11, 30, 0))
                ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Pasto = "B";
            // One licence value moves the boundary between "L" and "D" from 18:00 to 19:00; the
            // windows are otherwise the same. Example: 18:30 gives "D" normally and "L" under that
            // licence.
            if (InfoGlobali.LicenzaUso != "301")
            {
                if (ora >= new TimeSpan(11, 30, 01) && ora <= new TimeSpan(18, 00, 0))
                    ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Pasto = "L";
                if (ora >= new TimeSpan(18, 00, 01) || ora <= new TimeSpan(4, 00, 0))
                    ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Pasto = "D";
            }
            else
            {
                if (ora >= new TimeSpan(11, 30, 01) && ora <= new TimeSpan(19, 00, 0))
                    ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Pasto = "L";
                if (ora >= new TimeSpan(19, 00, 01) || ora <= new TimeSpan(4, 00, 0))
                    ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Pasto = "D";
            }
            // The rest of the method resets the order to a blank state: no restaurant choice, an
            // empty order list, all popups closed, the till buttons hidden, no cover or service
            // charge, and a new empty charge card.
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Utente = InfoGlobali.CodiceUtente;
            ParametriGestioneCorrente.swRistorante = false;
            ParametriGestioneCorrente.RistoranteTipoScelta = TipoSceltaRistorante.Nessuno;
            ListaOrdinato = new ObservableCollection<Ordinato>();
            ParametriGestioneCorrente.IsOpenPopupTipoDocumento = false;
            ParametriGestioneCorrente.IsOpenPopupIntestatario = false;
            ParametriGestioneCorrente.IsOpenPopupSospeso = false;
            ParametriGestioneCorrente.IsOpenPopupSospesoTipoClienteHotel = false;
            ParametriGestioneCorrente.swModificaConto = true;
            ParametriGestioneCorrente.swEsciConto = true;
            ParametriGestioneCorrente.swContoIncassa = Visibility.Hidden;
            ParametriGestioneCorrente.swContoConferma = Visibility.Hidden;
            ParametriGestioneCorrente.AddebitoCoperto = null;
            ParametriGestioneCorrente.AddebitoServizio = null;
            ParametriGestioneCorrente.DescrizioneCameraEntita = string.Empty;
            ParametriGestioneCorrente.DescrizioneCanale = string.Empty;
            ParametriGestioneCorrente.TotaleDividiConto = 0;
            ParametriGestioneCorrente.CartaAddebito = new Carteaddebito();
            LotteriaScontriniCodice = string.Empty;


        }
        void Chiudi()
        {
            // Closes the whole page registered under this key, not just the top page on the stack.
            InfoGlobali.ChiudiPagina("GestionePuntiAddebito");
        }
        /// <summary>
        /// Pops valore pages (one by default). Before popping, only the page on top is inspected:
        /// leaving the heading page either clears a holder with no Id or applies deposits, and
        /// leaving the suspended page rebuilds payments.
        /// </summary>
        public void Esci(int valore = 1)
        {
            
            if (ListaUC.Peek() is UCGestionePuntiAddebitoTavoliContoIntestazione)
            {
                // The Id is read from Intestatario directly, so a holder object must already be
                // set when this page is left.
                if (ParametriGestioneCorrente.CassaCorrente.Intestatario.Id.IsNullOrZero())
                    ParametriGestioneCorrente.CassaCorrente.Intestatario = null;
                else
                    VerificaAcconti();
            }
            if (ListaUC.Peek() is UCGestionePuntiAddebitoTavoliContoSospeso)
                VerificaSospesi();
            // Any card chosen during the order has its table lock released on every exit,
            // whichever page is closed.
            if (ParametriGestioneCorrente.CartaAddebito != null && ParametriGestioneCorrente.CartaAddebito.Id != 0)
                Lock.UnLockTable("carteaddebito", ParametriGestioneCorrente.CartaAddebito.Id);
            
            for (int i = 1; i <= valore; i++)
                InfoPage.EsciPage(ListaUC);
        }
        void VerificaAcconti()
        {
            // carico tutti gli acconti e verifico se ce qualcosa che puo essere decurato nel totale
            ParametriGestioneCorrente.CassaCorrente.ListaAcconti = new ObservableCollection<Cassaacconti>();
            // Deposit and advance totals are zeroed up front, so declining the prompt or having no
            // deposits leaves both at zero.
            ParametriGestioneCorrente.CassaCorrente.Acconto = 0;
            ParametriGestioneCorrente.CassaCorrente.CaparraDeposito = 0;
            //deve ritornare acconti e non viene gestito lo storno
            ObservableCollection<Cassaacconti> listaacconti = provider.CaricaCassaAcconti(ParametriGestioneCorrente.StrutturaRicettivaCorrente.Id, ParametriGestioneCorrente.CassaCorrente.Intestatario.Id);
            //se ho notificato acconti gli tolgo dall'importo
            var obviTix = VarieHotel.GetObviTix();
            // A null list skips straight to the final subtractions, which then do nothing because
            // both totals are zero.
            if (listaacconti != null)
            {
                if (listaacconti.Count() > 0)
                {
                    if (MessageBox.Show("Attenzione per questa anagrafica esistono degli acconti." + Environment.NewLine + "Li utilizzo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                        return;
                }
                // The amount deposits may cover is the overall total, reduced by the discount only
                // when it is a plain amount and not a percentage.
                decimal importoacconto = (decimal)ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo;
                if (!ParametriGestioneCorrente.CassaCorrente.Sconto.IsNullOrZero() && ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero())
                    importoacconto = importoacconto - (decimal)ParametriGestioneCorrente.CassaCorrente.Sconto;
                //bisogna distribuire  la somma che passo alle persone interessate
                foreach (Cassaacconti r in listaacconti)
                {
                    // Each deposit contributes the lesser of its residual and what is still
                    // uncovered, and Residuo is overwritten with the amount used. Example: total
                    // 100 and residuals 70 and 50 give 70 and then 30; any further deposit
                    // contributes 0.
                    decimal valoreacconto = r.Residuo;
                    if (valoreacconto > importoacconto)
                        valoreacconto = importoacconto;
                    importoacconto -= valoreacconto;
                    r.Residuo = valoreacconto;
                    // Deposits of type "RF" or "FT" add to Acconto; every other type adds to
                    // CaparraDeposito. Both kinds are listed in ListaAcconti.
                    if (r.CassaAcconto.TipoDocumento == "RF" || r.CassaAcconto.TipoDocumento == "FT")
                    {
                        ParametriGestioneCorrente.CassaCorrente.ListaAcconti.Add(r);
                        ParametriGestioneCorrente.CassaCorrente.Acconto = FunzioniNumeriche.AggiungiValore(ParametriGestioneCorrente.CassaCorrente.Acconto, valoreacconto);
                    }
                    else
                    {
                        ParametriGestioneCorrente.CassaCorrente.ListaAcconti.Add(r);
                        ParametriGestioneCorrente.CassaCorrente.CaparraDeposito = FunzioniNumeriche.AggiungiValore(ParametriGestioneCorrente.CassaCorrente.CaparraDeposito, valoreacconto);
                    }
                    //tolgo i pagamenti perché è convenzione che non mettano acconti se ci sono già degli incassi
                    var pagamento = ParametriGestioneCorrente.CassaCorrente.ListaIncassi.FirstOrDefault();
                    if (pagamento != null)
                    {
                        // The first payment is reduced by the deposit used and removed when it
                        // reaches zero; a payment smaller than the deposit is left as it is and
                        // only a message is shown.
                        if (pagamento.Valore >= valoreacconto)
                        {
                            pagamento.Valore -= valoreacconto;
                            if (pagamento.Valore == 0)
                                ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Remove(pagamento);
                        }
                        else
                            MessageBox.Show("Verificare i tipi di incasso.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    }
                }
            }
            // Acconto lowers both the document total and the net to pay, while CaparraDeposito
            // lowers only the net.
            if (!ParametriGestioneCorrente.CassaCorrente.Acconto.IsNullOrZero())
            {
                ParametriGestioneCorrente.CassaCorrente.TotaleDocumento -= ParametriGestioneCorrente.CassaCorrente.Acconto;
                ParametriGestioneCorrente.CassaCorrente.NettoAPagare -= ParametriGestioneCorrente.CassaCorrente.Acconto;
            }
            if (!ParametriGestioneCorrente.CassaCorrente.CaparraDeposito.IsNullOrZero())
            {
                ParametriGestioneCorrente.CassaCorrente.NettoAPagare -= ParametriGestioneCorrente.CassaCorrente.CaparraDeposito;
            }

        }

        void VerificaSospesi()
        {
            // Both lists are rebuilt from scratch each time the suspended page is left.
            ParametriGestioneCorrente.CassaCorrente.ListaSospesi = new ObservableCollection<Partite>();
            ParametriGestioneCorrente.CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
            //prendo tipi pagamento non addebito camera
            Tipiincassi tipoincasso = ListaTipiIncassi.FirstOrDefault(z => z.swContanti == true);
            if (tipoincasso != null)
            {
                Cassaincassi cincassi = new Cassaincassi();
                cincassi.IdTipoIncasso = tipoincasso.Id;
                cincassi.Descrizione = tipoincasso.Descrizione;
                cincassi.Valore = ParametriGestioneCorrente.CassaCorrente.NettoAPagare.Value;
                ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Add(cincassi);
            }
            // With a customer or supplier set, the cash line just added is discarded and replaced
            // by a single open item for the full document total.
            if (ParametriGestioneCorrente.CassaCorrente.ClienteFornitore != null)
            {
                ParametriGestioneCorrente.CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
                Partite partite = new Partite();
                partite.IdClifor = ParametriGestioneCorrente.CassaCorrente.ClienteFornitore.Id;
                // When no global activity is set, the structure's activity is written into
                // InfoGlobali, so it persists beyond this call.
                if (InfoGlobali.IdAttivitaCorrente.IsNullOrZero())
                    InfoGlobali.IdAttivitaCorrente = ParametriGestioneCorrente.StrutturaRicettivaCorrente.IdAttivita;
                partite.IdAziendaAttivita = (short)InfoGlobali.IdAttivitaCorrente.Value;
                partite.DataDocumento = ParametriGestioneCorrente.CassaCorrente.DataDocumento;
                partite.NumeroDocumento = ParametriGestioneCorrente.CassaCorrente.NumeroDocumento.ToString();
                partite.Importo = (decimal)ParametriGestioneCorrente.CassaCorrente.TotaleDocumento;

                ParametriGestioneCorrente.CassaCorrente.ListaSospesi.Add(partite);
            }
        }
        void VerificaPersonalizzazioni()
        {
            // Runs only for one licence value; the warnings are informational and never stop the
            // flow.
            if (InfoGlobali.LicenzaUso != "723")
                return;
            // No warnings appear when the current choice is the channel or the covers.
            if (ParametriGestioneCorrente.RistoranteTipoScelta != TipoSceltaRistorante.Canale && ParametriGestioneCorrente.RistoranteTipoScelta != TipoSceltaRistorante.Coperti)
            {
                if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdCanali.IsNullOrZero())
                    MessageBox.Show("Attenzione manca canale.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti.IsNullOrZero())
                    MessageBox.Show("Attenzione mancano i coperti.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }
        bool swScontoEvidenziato()
        {
            bool result = false;
            // True only when the flag has a value and that value is true; a null flag counts as
            // false.
            if (ParametriGestioneCorrente.DGRistoCorrente.swEvidenziaSconto.HasValue && ParametriGestioneCorrente.DGRistoCorrente.swEvidenziaSconto.GetValueOrDefault())
                result = true;
            return result;
        }
        /// <summary>
        /// Returns true to carry on and false when the card dialog is cancelled. "CO" clears
        /// swsceltacarta and any other operation sets it. No card is asked for when the resource
        /// does not use charge cards, or when a room, an entity or a card code is already set.
        /// </summary>
        bool SelezionaCarta(string operazione)
        {
            swsceltacarta = true;
            if (operazione == "CO")
                swsceltacarta = false;
            if (!ParametriGestioneCorrente.RisorsaCorrente.swCartaAddebito.GetValueOrDefault())
                return true;
            if ((ParametriGestioneCorrente.EntitaCorrente != null || !String.IsNullOrEmpty(ParametriGestioneCorrente.CameraCorrente)) || ((ParametriGestioneCorrente.CartaAddebito != null) && !String.IsNullOrEmpty(ParametriGestioneCorrente.CartaAddebito.Codice)))
                return true;
            // Before a new card is chosen, the lock on the previous card is released and the card
            // is replaced with an empty one.
            if(ParametriGestioneCorrente.CartaAddebito.Id != 0)
                Lock.UnLockTable("carteaddebito", ParametriGestioneCorrente.CartaAddebito.Id);
            ParametriGestioneCorrente.CartaAddebito = new Carteaddebito();
            // The module check on the working date picks the NFC reader path; otherwise the card
            // is chosen in a dialog.
            if (Varie.controlloattivazionemodulo(87, ParametriGestioneCorrente.DataLavoro) == true)
            {

                IContextFactory contextFactory = ContextFactory.Instance;
                ISCardContext context = contextFactory.Establish(SCardScope.System);
     
                string[] readernames = context.GetReaders();
                // With no reader attached the method shows an error but still returns true, so the
                // flow continues without a card.
                if(readernames.Length == 0)
                {
                    MessageBox.Show("Nessun lettore NFC trovato.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return true;
                }
                MessageBox.Show("Avvicinare carta al lettore", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                // Only the first reader reported is monitored; each card inserted there calls
                // ReadCard with the same context.
                string readerName = readernames[0];
                IMonitorFactory monitorFactory = MonitorFactory.Instance;
                ISCardMonitor monitor = monitorFactory.Create(SCardScope.System);
                monitor.CardInserted += (sender, eventArgs) => 
                {
           
                    ReadCard(context, readerName);
                };
                Monitor = monitor;
                monitor.Start(readerName);
                // The loop holds the caller until swLetturaCarta turns false; Monitor_CardRemoved
                // is one place that clears it.
                swLetturaCarta = true;
                while (swLetturaCarta)
                {
                }
                return true;
            }
            else
            {
                WGestionePuntiAddebitoCarta w = new WGestionePuntiAddebitoCarta(this);
                w.WindowStartupLocation = WindowStartupLocation.CenterOwner;
                // Accepting the dialog defers the result to ControlloCarta; cancelling it resets
                // the card and returns false.
                if ((bool)w.ShowDialog())
                    return ControlloCarta();
                else
                {
                    ParametriGestioneCorrente.CartaAddebito = new Carteaddebito();
                    return false;
                }
            }
            
        }

        private void Monitor_CardRemoved(object sender, CardStatusEventArgs e)
        {

            // Clearing the flag releases the wait loop in SelezionaCarta.
            swLetturaCarta = false;
        }

        void RemoveCard(ISCardContext context, string readerName)
   
        {
            // Closes the window held in wsceltacamera.
            wsceltacamera.Close();
        }
        #endregion
    }
}
