/*
 * Handles checkout for the charge-point view model. It prints hotel vouchers to printers chosen
 * from the ListaStampantiRuoli rules, issues a fiscal receipt for the ordered items and opens the
 * cash drawer. RegistratoreCassa is the main path: it validates the order and any debit card and
 * prepares shared state in ParametriGestioneCorrente. It then narrows the printer roles while the
 * charge document prints, builds the cash record and its payments, and only after a successful
 * print updates the register data and clears ListaOrdinato. RegistratoreCassaTipoIncasso wraps it
 * with the swTipoIncasso flag so the user enters the payments.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using GestionePuntiAddebito.DataAccess;
using GestionePuntiAddebito.Model;
using Libreria;
using Libreria.Database;
using Libreria.GestioneAccessi;
using Libreria.GestioneTabelle;
using Libreria.RegoleAziende;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using LibreriaStampe.RegistratoreCassa;

namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        /// <summary>
        /// Prints one voucher per printer that has at least one ordered item routed to it. If a
        /// resource-wide rule exists, it then prints one more voucher listing every ordered item.
        /// ParametriGestioneCorrente.RisorsaCorrente must be set, because every resource lookup
        /// dereferences it.
        /// </summary>
        private void StampaBuono()
        {
            // Aggiorna il numero buono nei parametri di gestione
            ParametriGestioneCorrente.NumeroBuono = Varie.GetNumerazione("BUONOHOTEL", 0, 0, ParametriGestioneCorrente.DataLavoro.Year, RisorsaRepartoCorrente);

            // Crea Record Buoni 
            ParametriGestioneCorrente.RepartoCorrente = new Tabelle();
            // RepartoCorrente is replaced by a new Tabelle that carries only the department id, so
            // other fields of the previous department do not reach the vouchers.
            ParametriGestioneCorrente.RepartoCorrente.Id = RisorsaRepartoCorrente;

            // Filtra Stampanti 
            ObservableCollection<StampantiRuoli> listaBuoni = new ObservableCollection<StampantiRuoli>(ListaStampantiRuoli.Where(z => z.Tipo == "BUONOHOTEL"));

            // Creo archivio Buoni per Stampante
            Dictionary<string, ObservableCollection<BuoniHotel>> archivio = new Dictionary<string, ObservableCollection<BuoniHotel>>();

            // Items that match no rule are skipped in this loop. They can still appear on the
            // resource-wide voucher printed after it.
            foreach (Ordinato record in ListaOrdinato)
            {
                // Determinazione Stampante

                // Cerca stampante per Prodotto
                StampantiRuoli stampante = listaBuoni.FirstOrDefault(z => z.IdArticolo == record.Servizio.IdServizio && z.IdRisorsa == null);

                // Cerca stampante per Gruppo Merceologico
                if (stampante == null) stampante = listaBuoni.FirstOrDefault(z => z.IdGruppoMerceologico == record.Servizio.IdGrupppoMerceologico && z.IdRisorsa == null);

                // Cerca stampante impostata in risorsa 
                if (listaBuoni.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdGruppoMerceologico == record.Servizio.IdGrupppoMerceologico) != null)
                    stampante = listaBuoni.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdGruppoMerceologico == record.Servizio.IdGrupppoMerceologico);

                // Lookup precedence: a rule with no resource that matches the item's article wins
                // over one that matches its merchandise group. A rule for the current resource and
                // the item's group overrides both. Example: an item whose article has its own
                // printer, but whose group also has a rule for this resource, goes to the resource
                // rule's printer.
                if (stampante != null)
                {
                    // Creo Record Buoni 
                    ObservableCollection<BuoniHotel> listaRecordBuoniHotel = new ObservableCollection<BuoniHotel>();
                    // A fresh single-record list is built for every ordered item. It is kept only
                    // the first time a printer is seen; after that, only bridator detail is carried
                    // over.
                    var recordBuoioHotel = PreparaRecordBuoniHotel(stampante.NomeStampante);
                    // Tipo "P" is set only on per-printer vouchers. The resource-wide voucher
                    // below keeps whatever Tipo PreparaRecordBuoniHotel gives it.
                    recordBuoioHotel.Tipo = "P";
                    listaRecordBuoniHotel.Add(recordBuoioHotel);
                    recordBuoioHotel.BuoniHotelDettaglio.Add(PreparaRecordBuoniHotelDettaglio(record));

                    // Verifico se stampante in archivio
                    if (!archivio.ContainsKey(stampante.NomeStampante)) archivio.Add(stampante.NomeStampante, listaRecordBuoniHotel);
                    else
                    {
                        // The dictionary entry is removed and re-added holding the same list
                        // instance, so bridator details are merged into the list's first BuoniHotel
                        // record. Each printer therefore prints a single voucher holding every
                        // detail routed to it.
                        var listaModificata = archivio[stampante.NomeStampante];
                        // Only the first BuoniHotel in the stored list receives new details, so
                        // each stored list keeps exactly one record. The record and list built
                        // above for this item are dropped once their single detail has been moved.
                        // This is also why FirstOrDefault below cannot return null.
                        archivio.Remove(stampante.NomeStampante);
                        foreach (var item in listaRecordBuoniHotel)
                        {
                            foreach (var itemBuoniDettaglio in item.BuoniHotelDettaglio)
                            {
                                listaModificata.FirstOrDefault().BuoniHotelDettaglio.Add(itemBuoniDettaglio);
                            }
                        }
                        archivio.Add(stampante.NomeStampante, listaModificata);
                    }
                }
            }
            
            // Stampo buoni per stampante
            foreach (var item in archivio)
            {
                // Chiama Metodo di Stampa
                ControlloPersonalizzazioni.RichiamoMetodo(this, item.Value, "Hotel.Buono", "StampaDocumento");
            }


            // Controlla Stampante con tutti i prodotti
            var stampanteJolly = listaBuoni.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdGruppoMerceologico == null && z.IdArticolo == null);
            // This voucher is printed in addition to the per-printer ones, so an item already
            // routed above is printed again here.
            if(stampanteJolly != null)
            {
                // Among resource-wide rules, one whose IdAccessi equals the upper-cased terminal
                // name is preferred. Otherwise the first resource-wide rule found is kept.
                if (listaBuoni.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdAccessi == InfoGlobali.NomeTerminale.ToUpper() && z.IdGruppoMerceologico == null && z.IdArticolo == null) != null)
                    stampanteJolly = listaBuoni.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdAccessi == InfoGlobali.NomeTerminale.ToUpper() && z.IdGruppoMerceologico == null && z.IdArticolo == null);

                // Creo Record Buoni 
                ObservableCollection<BuoniHotel> listaRecordBuoniHotel = new ObservableCollection<BuoniHotel>();
                var recordBuoioHotel = PreparaRecordBuoniHotel(stampanteJolly.NomeStampante);
                listaRecordBuoniHotel.Add(recordBuoioHotel);
                foreach (Ordinato record in ListaOrdinato)
                    recordBuoioHotel.BuoniHotelDettaglio.Add(PreparaRecordBuoniHotelDettaglio(record));

                 // Chiama Metodo di Stampa
                ControlloPersonalizzazioni.RichiamoMetodo(this, listaRecordBuoniHotel, "Hotel.Buono", "StampaDocumento");
            }
        }

        /// <summary>
        /// Prepares the same shared checkout state that RegistratoreCassa sets before it builds the
        /// cash record, but prints nothing. DGRistoCorrente.IdPrenotazioniComponente must have a
        /// value, since Value on an empty nullable throws InvalidOperationException.
        /// </summary>
        private void RegistratoreCassaParcheggio()
        {
            ListaConti = new ObservableCollection<ContiHotel>();

            ParametriGestioneCorrente.RepartoCorrente = new Tabelle();
            ParametriGestioneCorrente.RepartoCorrente.Id = RisorsaRepartoCorrente;

            // Lettura Tabelle
            if (ListaCodiciIva == null) ListaCodiciIva = provider.CaricaListaCodiciIva();
            if (ListaTipiIncassi == null) ListaTipiIncassi = provider.CaricaTipiIncasso();

            // Svuoto Variabili
            ParametriGestioneCorrente.OspiteCamera = null;
            ParametriGestioneCorrente.EntitaCorrente = new EntitaAddebito();
            ParametriGestioneCorrente.EntitaCorrente.Id = ParametriGestioneCorrente.DGRistoCorrente.IdPrenotazioniComponente.Value;
        }

        /// <summary>
        /// Scontrino fiscale
        /// </summary>
        public int RegistratoreCassa(string parameter)
        {
            // Every path through this method returns 0, so a caller cannot tell an aborted
            // checkout from a completed one by the return value.
            if (ListaOrdinato == null) return 0;

            if (ListaOrdinato.Count() == 0) return 0;

            if (ParametriGestioneCorrente.RisorsaCorrente.swCartaAddebito == true)
            {
                // A card of Tipo "A" prints the charge document and clears the order without
                // building a cash record or issuing a receipt.
                if (ParametriGestioneCorrente.CartaAddebito.Tipo == "A")
                {
                    // Crea Documento e stampa
                    GestioneStampaAddebito(false);

                    OrdinatoCorrente = null;
                    ListaOrdinato.Clear();
                    Esci(2);
                    return 0;
                }
                else
                {
                    // Other card types need enough remaining credit for the whole order. Example:
                    // items totalling 25.00 against a CreditoResiduo of 20.00 show the error and
                    // stop before any state is changed.
                    var totaleScontrino = ListaOrdinato.Sum(z => z.TotalePrezzo);
                    if(totaleScontrino > ParametriGestioneCorrente.CartaAddebito.CreditoResiduo)
                    {
                        MessageBox.Show("Attenzione credito carta (" + ParametriGestioneCorrente.CartaAddebito.CreditoResiduo + ") inferiore all'importo dello scontrino.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return 0;
                    }
                }
            }

            ListaConti = new ObservableCollection<ContiHotel>();
            ParametriGestioneCorrente.RepartoCorrente = new Tabelle();
            ParametriGestioneCorrente.RepartoCorrente.Id = RisorsaRepartoCorrente;

            // Lettura Tabelle
            if (ListaCodiciIva == null) ListaCodiciIva = provider.CaricaListaCodiciIva();
            if (ListaTipiIncassi == null) ListaTipiIncassi = provider.CaricaTipiIncasso();

            // Svuoto Variabili
            ParametriGestioneCorrente.OspiteCamera = null;
            ParametriGestioneCorrente.EntitaCorrente = new EntitaAddebito();
            ParametriGestioneCorrente.EntitaCorrente.Id = ParametriGestioneCorrente.DGRistoCorrente.IdPrenotazioniComponente.Value;
            // A card linked to a component replaces the entity just taken from DGRistoCorrente, so
            // that value must still be present because it is read first. The card's discount is
            // copied only when it is non-zero.
            if (ParametriGestioneCorrente.CartaAddebito.IdComponente.IsNullOrZero<int?>() == false)
            {
                ParametriGestioneCorrente.EntitaCorrente = new EntitaAddebito();
                ParametriGestioneCorrente.EntitaCorrente.Id = ParametriGestioneCorrente.CartaAddebito.IdComponente.Value;
                if (ParametriGestioneCorrente.CartaAddebito.Sconto.IsNullOrZero<decimal?>() == false)
                    ParametriGestioneCorrente.EntitaCorrente.ValoreSconto = ParametriGestioneCorrente.CartaAddebito.Sconto;
            }

            // The roles are copied so they can be narrowed for the charge document and restored
            // afterwards. After the restore, ListaStampantiRuoli holds the objects returned by
            // Clone.
            List<StampantiRuoli> backupStampantiRuoli = new List<StampantiRuoli>();
            foreach (StampantiRuoli itemStampanti in ListaStampantiRuoli)
                backupStampantiRuoli.Add(itemStampanti.Clone() as StampantiRuoli);

            // Se buono da carta addebito elimino record buono appoggio
            ListaStampantiRuoli = new ObservableCollection<StampantiRuoli>();
            // The filter drops only BUONOHOTEL rules that have neither a group nor an article,
            // which are the resource-wide voucher rules. Every other role is kept, including
            // BUONOHOTEL rules tied to a group or an article.
            foreach (StampantiRuoli itemStampanti in backupStampantiRuoli)
                if (itemStampanti.Tipo != "BUONOHOTEL" || (itemStampanti.Tipo == "BUONOHOTEL" && (itemStampanti.IdGruppoMerceologico != null || itemStampanti.IdArticolo != null)))
                    ListaStampantiRuoli.Add(itemStampanti);

            // Se parametro che viene da storico
            if (string.IsNullOrEmpty(parameter) == false)
            {
                // A non-empty parameter undoes that filter and keeps every role. Later in the
                // method it also sets Sezionale 9 and swFinestra.
                ListaStampantiRuoli = new ObservableCollection<StampantiRuoli>();
                foreach (StampantiRuoli itemStampanti in backupStampantiRuoli)
                    ListaStampantiRuoli.Add(itemStampanti);
            }

            // Buoni hotel
            bool swStampoScontrino = true;
            // Under this licence and with a saved charge point, a voucher replaces the receipt.
            // swStampoScontrino becomes false even when no printer is found, and then nothing is
            // printed. The search looks only at resource-wide rules, so it can succeed only when a
            // non-empty parameter has undone the filter above.
            if (InfoGlobali.LicenzaUso == "188" && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id != 0)
            {
                // Filtra Stampanti 
                ObservableCollection<StampantiRuoli> listaBuoni = new ObservableCollection<StampantiRuoli>(ListaStampantiRuoli.Where(z => z.Tipo == "BUONOHOTEL"));

                // Cerca di risorsa per prodotto
                StampantiRuoli stampante = listaBuoni.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdGruppoMerceologico == null && z.IdArticolo == null);

                if (stampante != null)
                {
                    // Cerca per gruppo di risorsa
                    if (listaBuoni.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdGruppoMerceologico == null && z.IdArticolo == null && z.IdAccessi == InfoGlobali.NomeTerminale.ToUpper()) != null)
                        stampante = listaBuoni.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdGruppoMerceologico == null && z.IdArticolo == null && z.IdAccessi == InfoGlobali.NomeTerminale.ToUpper());

                    // Creo Record Buoni 
                    ObservableCollection<BuoniHotel> listaRecordBuoniHotel = new ObservableCollection<BuoniHotel>();
                    var recordBuoioHotel = PreparaRecordBuoniHotel(stampante.NomeStampante);
                    listaRecordBuoniHotel.Add(recordBuoioHotel);
                    foreach (Ordinato recordOrdinato in ListaOrdinato)
                        recordBuoioHotel.BuoniHotelDettaglio.Add(PreparaRecordBuoniHotelDettaglio(recordOrdinato));

                    // Chiama Metodo di Stampa
                    ControlloPersonalizzazioni.RichiamoMetodo(this, listaRecordBuoniHotel, "Hotel.Buono", "StampaDocumento");
                }

                // Non stampa scontrino
                swStampoScontrino = false;
            }

            // Crea Documento e stampa
            if (swStampoScontrino == true)
                GestioneStampaAddebito(false);

            // The full role list is restored before the cash record is created, whichever branch
            // ran above.
            ListaStampantiRuoli = new ObservableCollection <StampantiRuoli> (backupStampantiRuoli);

            // Crea Cassa Corrente
            CreaCassaCorrente();

            // --------------------------------------
            // Intestazione
            // --------------------------------------
            if (InfoGlobali.LicenzaUso == "965" || (InfoGlobali.ModalitaDebug == true && DateTime.Today == new DateTime(2022, 5, 18)))
            {
                // If the header window closes without confirmation (DialogResult null or false),
                // the method returns before the card table lock is released below.
                WIntestazione wIntestazione = new WIntestazione(this);
                wIntestazione.ShowDialog();
                if (wIntestazione.DialogResult.HasValue == false || wIntestazione.DialogResult.Value == false)
                    return 0;
            }

            // Unlock Tabelle
            if (ParametriGestioneCorrente.CartaAddebito != null && ParametriGestioneCorrente.CartaAddebito.Id != 0)
                Libreria.Lock.UnLockTable("carteaddebito", ParametriGestioneCorrente.CartaAddebito.Id);

            // Carta
            if (string.IsNullOrEmpty(parameter) == false) ParametriGestioneCorrente.CassaCorrente.Sezionale = 9;
            // When the card has an id, that id is stored on the cash record.
            if (ParametriGestioneCorrente.CartaAddebito.Id.IsNullOrZero<int>() == false) ParametriGestioneCorrente.CassaCorrente.IdCarta = ParametriGestioneCorrente.CartaAddebito.Id;

            // Tipo Incasso
            if (ParametriGestioneCorrente.CartaAddebito.Id.IsNullOrZero<int>() == true)
            {
                // Without a card, the full net amount becomes a single cash payment, but only if a
                // payment type flagged as cash exists. Otherwise no payment line is added.
                Tipiincassi incassoContanti = ListaTipiIncassi.FirstOrDefault(z => z.swContanti == true);
                if (incassoContanti != null)
                {
                    Cassaincassi cassaIncasso = new Cassaincassi();
                    cassaIncasso.IdTipoIncasso = incassoContanti.Id;
                    cassaIncasso.TipoIncasso = ListaTipiIncassi.First(x => x.swContanti == true);
                    cassaIncasso.Descrizione = incassoContanti.Descrizione;
                    cassaIncasso.Valore = ParametriGestioneCorrente.CassaCorrente.NettoAPagare.Value;
                    ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Add(cassaIncasso);
                }
            }

            // RegistratoreCassaTipoIncasso sets this flag around its call. Clearing the list
            // discards the cash line added above, and the user enters the payments in the window.
            if (ParametriGestioneCorrente.swTipoIncasso == true)
            {
                // Pulisco Incassi
                ParametriGestioneCorrente.CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
                CassaIncassoCorrente = null;
                TipoIncassoCorrente = null;

                // Finestra inserimento Incasso
                WGPATipoIncasso wGPATipoIncasso = new WGPATipoIncasso(this);
                wGPATipoIncasso.WindowStartupLocation = WindowStartupLocation.CenterScreen;
                wGPATipoIncasso.ShowDialog();
                if (wGPATipoIncasso.DialogResult.HasValue == false || wGPATipoIncasso.DialogResult.Value == false)
                    return 0;

                // Aggiungi Incasso mancante
                decimal importoTotaleIncassi = ParametriGestioneCorrente.CassaCorrente.NettoAPagare.Value;
                // Any gap between the entered payments and the net amount becomes a cash line.
                // Example: net 50.00 with 30.00 entered adds 20.00 in cash. If 60.00 is entered,
                // the added line is -10.00.
                if (ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Sum(z => z.Valore) != importoTotaleIncassi)
                {
                    importoTotaleIncassi = importoTotaleIncassi - ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Sum(z => z.Valore);
                    Tipiincassi incasso = ListaTipiIncassi.FirstOrDefault(z => z.swContanti == true);
                    if (incasso != null)
                    {
                        // Unlike the no-card cash line, this one sets IdTipoIncasso but leaves the
                        // TipoIncasso object unset.
                        Cassaincassi cassaIncasso = new Cassaincassi();
                        cassaIncasso.IdTipoIncasso = incasso.Id;
                        cassaIncasso.Descrizione = incasso.Descrizione;
                        cassaIncasso.Valore = importoTotaleIncassi;
                        ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Add(cassaIncasso);
                    }
                }
            }

            // Finestra di Stampa
            if (TavoliContoStampaCreaDocumento(false) == false)
                return 0;

            ParametriGestioneCorrente.swModificaConto = false;
            ParametriGestioneCorrente.swEsciConto = false;
            ParametriGestioneCorrente.swContoConferma = Visibility.Visible;
            ParametriGestioneCorrente.swContoIncassa = Visibility.Visible;
            // Collecting payment is hidden when the charge point is tied to a booking component;
            // confirming stays visible.
            if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti.IsNullOrZero<int?>() == false)
                ParametriGestioneCorrente.swContoIncassa = Visibility.Hidden;

            if (ParametriGestioneCorrente.CartaAddebito != null)
            {
                // ListaConti was reset to an empty collection earlier in this method. Indexing
                // entry 0 therefore needs the document step to have added an account; otherwise
                // ArgumentOutOfRangeException is thrown.
                ListaConti[0].Descrizione42 = ParametriGestioneCorrente.CartaAddebito.Codice;
                ListaConti[0].Importo42 = ParametriGestioneCorrente.CartaAddebito.CreditoResiduoParziale;
            }

            if (string.IsNullOrEmpty(parameter) == false) ListaConti[0].swFinestra = true;
            // The cash update, register data refresh and order clearing happen only after a
            // successful print. A failed print leaves ListaOrdinato intact so checkout can be
            // retried.
            if (StampaDocumento() == true)
            {
                // Aggiornamento Cassa
                provider.AggiornaCassa(ParametriGestioneCorrente, "C");
                AggiornaDatiRT();
                // Reset Ordinazioni
                OrdinatoCorrente = null;
                ListaOrdinato.Clear();
                Esci(2);
                // Card resources also reset the management parameters and return to the bar page,
                // ready for the next card.
                if (ParametriGestioneCorrente.RisorsaCorrente.swCartaAddebito == true)
                {
                    InizializzaParametriGestione();
                    VediPageUCGestionePuntiAddebitoBar();
                }
            }

            return 0;
        }

        /// <summary>
        /// Scontrino fiscale
        /// </summary>
        private void RegistratoreCassaTipoIncasso()
        {
            // If RegistratoreCassa throws, the flag stays true, because the reset below is not in
            // a finally block.
            ParametriGestioneCorrente.swTipoIncasso = true;
            this.RegistratoreCassa(null);
            ParametriGestioneCorrente.swTipoIncasso = false;
        }

        /// <summary>
        /// Registratore di Cassa
        /// </summary>
        private void RegistratoreCassaApri()
        {
            ObservableCollection<StampantiRuoli> listaST = new ObservableCollection<StampantiRuoli>(ListaStampantiRuoli.Where(z => z.Tipo == "SCONTRINO"));
            // Without any receipt printer role, the drawer is not opened and nothing else happens.
            if (listaST.Count() == 0)
                return;

            StampantiRuoli stampanteST = null;
            // With a single receipt printer it is used whatever bridator sectional. With several, the
            // one whose sectional matches the resource is chosen, and if none matches a null
            // printer is passed.
            if (listaST.Count() == 1)
                stampanteST = listaST.FirstOrDefault();
            if (listaST.Count() > 1)
                stampanteST = listaST.Where(z => z.Sezionale == ParametriGestioneCorrente.RisorsaCorrente.Sezionale).FirstOrDefault();

            // Apertura cassetto
            Metodi.RegistratoreCassaFunzioni("A", ParametriGestioneCorrente.DataLavoro, stampanteST);

        }
    }
}
