/*
 * Works out discounts, print records and table totals for the charge-point view model, reading and
 * writing the shared ParametriGestioneCorrente state and the provider-loaded lists. A percentage
 * discount comes from the room guest or the charge entity, with the entity's value winning. It is
 * applied either to ListaOrdinato items or to the charges in ListaComandeTutte. Header and detail
 * records for hotel vouchers and restaurant orders are filled from the current room, charge point
 * and numbering. Opening the table page first loads bookings and channel, then sets the
 * highlighted-discount flag, then recomputes TotaleTavolo, and only then shows the page.
 */
using GestionePuntiAddebito.DataAccess;
using GestionePuntiAddebito.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaModelStampe.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
namespace GestionePuntiAddebito.VVModel
{
    /// <summary>
    /// Classe per la gestione del ViewModel dell'applicazione
    /// </summary>
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        #region Metodi
        #region Metodi Generali
        /// <summary>
        /// Calcolo sconto su tutto il tavolo
        /// </summary>
        private void CalcoloSconto()
        {
            //Controllo se deve calcolare lo sconto
            bool swValoreScontoSoloFood = false;
            // ValoreSconto stays 0 when neither guest nor entity has a discount, so every priced
            // item's Sconto is then overwritten with 0.
            decimal ValoreSconto = 0;
            // Defaults to true, so ScontoEvidenziato is left untouched unless a source explicitly
            // sets the flag to false.
            bool swValoreScontoEvidenzaPrezzi = true;
            if (ParametriGestioneCorrente.OspiteCamera != null && !FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.OspiteCamera.ValoreSconto))
            {
                ValoreSconto = ParametriGestioneCorrente.OspiteCamera.ValoreSconto.Value;
                if (ParametriGestioneCorrente.OspiteCamera.swValoreScontoSoloFood != null) swValoreScontoSoloFood = ParametriGestioneCorrente.OspiteCamera.swValoreScontoSoloFood.Value;
                if (ParametriGestioneCorrente.OspiteCamera.swValoreScontoEvidenzaPrezzi != null) swValoreScontoEvidenzaPrezzi = ParametriGestioneCorrente.OspiteCamera.swValoreScontoEvidenzaPrezzi.Value;
            }
            // The entity is checked after the guest, so when both carry a discount the entity's
            // percentage wins. A flag the entity leaves null keeps the guest's value.
            if (ParametriGestioneCorrente.EntitaCorrente != null && !FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.EntitaCorrente.ValoreSconto))
            {
                ValoreSconto = ParametriGestioneCorrente.EntitaCorrente.ValoreSconto.Value;
                if (ParametriGestioneCorrente.EntitaCorrente.swValoreScontoSoloFood != null) swValoreScontoSoloFood = ParametriGestioneCorrente.EntitaCorrente.swValoreScontoSoloFood.Value;
                if (ParametriGestioneCorrente.EntitaCorrente.swValoreScontoEvidenzaPrezzi != null) swValoreScontoEvidenzaPrezzi = ParametriGestioneCorrente.EntitaCorrente.swValoreScontoEvidenzaPrezzi.Value;
            }
            foreach (Ordinato ord in ListaOrdinato)
            {
                if (!ord.Prezzo.IsNullOrZero())
                {
                    // With a food-only discount, non-food items are skipped and keep whatever
                    // Sconto they already had.
                    if (swValoreScontoSoloFood && !ord.Servizio.swSoloFoodGruppoMerceologico) continue;
                    // Discount per unit price, rounded to two decimals with Math.Round's default
                    // midpoint-to-even rule; e.g. Prezzo 12.50 at 10 gives 1.25.
                    ord.Sconto = Math.Round((ord.Prezzo * ValoreSconto) / 100, 2);
                    // When prices are not to show the discount separately, the same amount is
                    // copied into ScontoEvidenziato.
                    if (!swValoreScontoEvidenzaPrezzi) ord.ScontoEvidenziato = ord.Sconto;
                }
            }
        }

        /// <summary>
        /// Builds a hotel voucher header for the given printer; the caller must fill the empty
        /// detail collection.
        /// </summary>
        private BuoniHotel PreparaRecordBuoniHotel(string nomestampante)
        {
            BuoniHotel record = new();
            record.Tipo = "C";
            record.Stampante = nomestampante;
            record.Sala = ParametriGestioneCorrente.RisorsaCorrente.Descrizione;
            // The copies count is set only when the room configures a non-zero number; otherwise
            // the record keeps its own default.
            if (!ParametriGestioneCorrente.RisorsaCorrente.NumeroCopieBuono.IsNullOrZero())
                record.NumeroBuonoCopie = ParametriGestioneCorrente.RisorsaCorrente.NumeroCopieBuono.Value;
            // With a room guest the header shows room and guest. Otherwise it uses EntitaCorrente,
            // which must then be non-null or this throws.
            if (ParametriGestioneCorrente.OspiteCamera != null)
            {
                record.Intestazione = ParametriGestioneCorrente.CameraCorrente;
                record.Intestazione1 = ParametriGestioneCorrente.OspiteCamera.Descrizione;
            }
            else
                record.Intestazione = ParametriGestioneCorrente.EntitaCorrente.Descrizione;
            // Date and time are formatted with the current culture's default pattern.
            record.Intestazione2 = DateTime.Now.ToString();
            record.Intestazione3 = ParametriGestioneCorrente.NumeroBuono.ToString();
            record.BuoniHotelDettaglio = new ObservableCollection<BuoniHotelDettaglio>();
            return record;
        }

        /// <summary>
        /// Voucher line where Prezzo is the unit price net of discount (e.g. 10.00 - 1.00 = 9.00),
        /// while TotalePrezzo is copied unchanged from the item.
        /// </summary>
        private BuoniHotelDettaglio PreparaRecordBuoniHotelDettaglio(Ordinato record)
        {
            BuoniHotelDettaglio recOut = new();
            recOut.Quantita = record.Quantita;
            recOut.Servizio = record.Servizio.DescrizioneServizio;
            recOut.Prezzo = (record.Prezzo - record.Sconto);
            recOut.TotalePrezzo = record.TotalePrezzo;
            return recOut;
        }

        /// <summary>
        /// Builds a restaurant order header for the given printer; details are added later into the
        /// empty collection.
        /// </summary>
        private ComandaRistorante PreparaRecordComandaRistorante(string nomestampante)
        {
            ComandaRistorante record = new();
            record.Tipo = "C";
            record.Stampante = nomestampante;
            record.Sala = ParametriGestioneCorrente.RisorsaCorrente.Descrizione;
            record.Intestazione = DateTime.Now.ToString();
            record.Intestazione1 = ParametriGestioneCorrente.PuntoAddebitoCorrente.Codice;
            record.Intestazione2 = ParametriGestioneCorrente.NumeroComanda.ToString();
            record.Info = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Info;
            // The room or entity line is filled only when a description exists.
            if (!string.IsNullOrEmpty(ParametriGestioneCorrente.DescrizioneCameraEntita)) record.Intestazione3 = ParametriGestioneCorrente.DescrizioneCameraEntita;
            // Marks the slip as a change to existing orders when the current restaurant mode is
            // ModificaOrdinazioni.
            if (ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.ModificaOrdinazioni) record.swModificaComanda = true;
            record.ComandaRistoranteDettaglio = new ObservableCollection<ComandaRistoranteDettaglio>();
            return record;
        }

        /// <summary>
        /// Order line with the gross unit price and the merchandise group id. ComandaOrdine must
        /// have a value or .Value throws, and the cast keeps only the integer part.
        /// </summary>
        private ComandaRistoranteDettaglio PreparaRecordComandaRistoranteDettaglio(Ordinato record)
        {
            ComandaRistoranteDettaglio recOut = new();
            recOut.Quantita = record.Quantita;
            recOut.Servizio = record.Servizio.DescrizioneServizio;
            recOut.Prezzo = record.Prezzo;
            recOut.TotalePrezzo = record.TotalePrezzo;
            recOut.IdGrupppoMerceologico = record.Servizio.IdGrupppoMerceologico;
            recOut.Ordine = (int)record.ComandaOrdine.Value;
            return recOut;
        }
        #endregion
        #region Metodi Lista Azioni
        /// <summary>
        /// Carica il piatto selezionato in ordinatodettaglio
        /// </summary>
        private void CaricaOrdinatoDettaglio()
        {
            // The selected dish becomes the current ordered item; both properties then refer to
            // the same object.
            OrdinatoCorrente = OrdinatoDettaglioCorrente;
        }

        /// <summary>
        /// Apre la finestra di scelta della risorsa
        /// </summary>
        private void Risorse()
        {
            //Controllo se ho selezionato una nuova risorsa proseguo alert per fare la scelta dello struttura ricettiva
            foreach (var rd in ListaRisorse) rd.swSelezionato = false;
            // The room held before the dialog, compared afterwards with != to detect a change made
            // by the dialog.
            var risorsacorrente = ParametriGestioneCorrente.RisorsaCorrente;
            WSalaScelta f = new(this);
            f.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            f.ShowDialog();
            // Dependent data is reloaded when the room changed or when more than one room was
            // ticked in the dialog.
            if (risorsacorrente != ParametriGestioneCorrente.RisorsaCorrente || ListaRisorse.Where(z => z.swSelezionato).Count() > 1)
            {
                // Throws if the chosen room has no department id.
                RisorsaRepartoCorrente = ParametriGestioneCorrente.RisorsaCorrente.IdReparto.Value;
                // FirstOrDefault leaves the current structure null when no structure matches the
                // room's id.
                ParametriGestioneCorrente.StrutturaRicettivaCorrente = ListaStruttureRicettive.Where(z => z.Id == ParametriGestioneCorrente.RisorsaCorrente.IdStrutturaRicettiva).FirstOrDefault();
                // Charge points for the room are reloaded before the charge entities, which are
                // loaded from the same parameters.
                CaricaPuntiAddebitoSala();
                ListaEntitaAddebito = provider.CaricaEntitaAddebito(ParametriGestioneCorrente);
            }
            // Cash register visibility is refreshed whether or not anything changed.
            ImpostaVisibilitaRegistratoreCassa();
        }

        /// <summary>
        /// Only shows the move dialog; any reload is left to the dialog.
        /// </summary>
        private void RisorseSposta()
        {
            WSalaSceltaSposta f = new(this);
            f.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            f.ShowDialog();
        }
        public void CaricaListaGestionePuntiAddebito()
        {
            ListaGestionePuntiAddebito = provider.CaricaListaGestionePuntiAddebito();
        }
        /// <summary>
        /// Carica la pagina di scelta del tavolo
        /// </summary>
        public void VediPageUCGestionePuntiAddebitoTavoliScelta()
        {
            //Controllo su gestione punti addebito
            if (!ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti.IsNullOrZero()) provider.CaricaPrenotazioniComponenti(ParametriGestioneCorrente);
            // The channel list is loaded once and reused. FirstOrDefault().Descrizione throws if
            // the id is not in the list.
            if (!ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdCanali.IsNullOrZero())
            {
                if (ListaCanali == null) ListaCanali = provider.CaricaCanali();
                ParametriGestioneCorrente.DescrizioneCanale = ListaCanali.Where(z => z.Id == ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdCanali.Value).FirstOrDefault().Descrizione;
            }
            // The flag is stored before the total is computed and the page is shown.
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato = swScontoEvidenziato();
            CalcoloContoTavolo();
            InfoPage.VediPage<UCGestionePuntiAddebitoTavoliGestione>(ListaUC, this);
        }

        private void CalcoloContoTavolo()
        {
            // Reset first, so a zero or negative total leaves TotaleTavolo null.
            ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.TotaleTavolo = null;
            ListaComandeTutte = provider.CaricaComande(ParametriGestioneCorrente);
            decimal ContoTavolo = 0;
            decimal ContoTavoloCoperti = 0;
            decimal ContoTavoloRow = 0;
            // Discounts are recomputed only when guest or entity has one. Otherwise each charge
            // keeps the Sconto it was loaded with, unlike CalcoloSconto, which zeroes it.
            if (ParametriGestioneCorrente.OspiteCamera != null && !ParametriGestioneCorrente.OspiteCamera.ValoreSconto.IsNullOrZero() ||
                ParametriGestioneCorrente.EntitaCorrente != null && !ParametriGestioneCorrente.EntitaCorrente.ValoreSconto.IsNullOrZero())
            {
                //Sconto
                bool swValoreScontoSoloFood = false;
                bool swValoreScontoEvidenzaPrezzi = true;
                decimal ValoreSconto = 0;

                if (ParametriGestioneCorrente.OspiteCamera != null && !ParametriGestioneCorrente.OspiteCamera.ValoreSconto.IsNullOrZero())
                {
                    ValoreSconto = ParametriGestioneCorrente.OspiteCamera.ValoreSconto.Value;
                    if (ParametriGestioneCorrente.OspiteCamera.swValoreScontoSoloFood != null) swValoreScontoSoloFood = ParametriGestioneCorrente.OspiteCamera.swValoreScontoSoloFood.Value;
                    if (ParametriGestioneCorrente.OspiteCamera.swValoreScontoEvidenzaPrezzi != null) swValoreScontoEvidenzaPrezzi = ParametriGestioneCorrente.OspiteCamera.swValoreScontoEvidenzaPrezzi.Value;
                }
                if (ParametriGestioneCorrente.EntitaCorrente != null && !ParametriGestioneCorrente.EntitaCorrente.ValoreSconto.IsNullOrZero())
                {
                    ValoreSconto = ParametriGestioneCorrente.EntitaCorrente.ValoreSconto.Value;
                    if (ParametriGestioneCorrente.EntitaCorrente.swValoreScontoSoloFood != null) swValoreScontoSoloFood = ParametriGestioneCorrente.EntitaCorrente.swValoreScontoSoloFood.Value;
                    if (ParametriGestioneCorrente.EntitaCorrente.swValoreScontoEvidenzaPrezzi != null) swValoreScontoEvidenzaPrezzi = ParametriGestioneCorrente.EntitaCorrente.swValoreScontoEvidenzaPrezzi.Value;
                }
                foreach (Addebiti ord in ListaComandeTutte)
                {
                    if (!ord.Valore.IsNullOrZero())
                    {
                        // Same food-only rule as CalcoloSconto, applied to charge rows that carry
                        // their own food flag.
                        if (swValoreScontoSoloFood && !ord.swSoloFoodGruppoMerceologico) continue;
                        ord.Sconto = Math.Round((ord.Valore * ValoreSconto) / 100, 2);
                        if (!swValoreScontoEvidenzaPrezzi) ord.ScontoEvidenziato = ord.Sconto;
                    }
                }
            }

            foreach (var ord in ListaComandeTutte)
            {
                ComandaRistoranteDettaglio record = new();
                record.Quantita = ord.Quantita;
                record.Servizio = ord.DescrizioneServizio;
                if (!string.IsNullOrEmpty(ord.DescrizioneServizioPerStampa)) record.Servizio = ord.DescrizioneServizioPerStampa;
                if (!ord.Valore.IsNullOrZero() && !record.Quantita.IsNullOrZero())
                {
                    // Line total net of discount; e.g. Valore 10.00, Sconto 1.00, Quantita 3 gives
                    // 27.00. Rows with zero value or quantity add nothing.
                    ContoTavoloRow = Math.Round((ord.Valore - ord.Sconto) * record.Quantita, 2);
                    record.Prezzo = ContoTavoloRow;
                    ContoTavolo += ContoTavoloRow;
                }
            }
            // Cover charge needs both a cover count and a room cover price, e.g. 4 × 2.50 = 10.00,
            // not rounded.
            if (!ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti.IsNullOrZero() && !ParametriGestioneCorrente.RisorsaCorrente.ImportoCoperto.IsNullOrZero())
            {
                decimal Coperti = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti.Value;
                decimal ImportoCoperto = ParametriGestioneCorrente.RisorsaCorrente.ImportoCoperto.Value;
                ContoTavoloCoperti = Coperti * ImportoCoperto;
            }
            //Aggiunge il servizio se presente
            if (ContoTavolo != decimal.Zero)
            {
                // The service percentage applies only to the items total, before covers; e.g.
                // 100.00 at 10% adds 10.00.
                if (!ParametriGestioneCorrente.RisorsaCorrente.PercentualeServizio.IsNullOrZero())
                {
                    decimal ServizioPercentuale = Math.Round(ContoTavolo * ParametriGestioneCorrente.RisorsaCorrente.PercentualeServizio.Value / 100, 2);
                    // Under the licence code "271", service is not charged when there is no room
                    // guest.
                    if (Libreria.InfoGlobali.LicenzaUso == "271")
                        if (ParametriGestioneCorrente.OspiteCamera == null) ServizioPercentuale = 0;
                    ContoTavolo += ServizioPercentuale;
                }
            }
            //Aggiunge i coperti se presenti
            ContoTavolo = ContoTavolo + ContoTavoloCoperti;

            //Sconto
            if (ContoTavolo != decimal.Zero)
            {
                // The table discount applies to the whole sum, service and covers included; e.g.
                // 120.00 at 5% becomes 114.00.
                if (!ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale.IsNullOrZero())
                {
                    ContoTavolo = ContoTavolo - Math.Round((ContoTavolo * ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale.Value / 100), 2);
                }
            }

            // Only a positive total is stored; otherwise the null set at the start remains.
            if (ContoTavolo > 0)
                ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.TotaleTavolo = ContoTavolo;
        }
        #endregion
        #endregion
    }
}
