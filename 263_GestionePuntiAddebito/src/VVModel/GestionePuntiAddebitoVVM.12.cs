/*
 * Closes a restaurant table bill, either charging it to a guest or entity account or preparing,
 * printing and saving a till document. The string parameter chooses the path. "Addebito" on a
 * resource that does not fiscalize charges discounts the lines, appends cover and service lines,
 * saves the charges and may print a hotel voucher. "Anteprima", "Stampa", "ConfermaConto" and
 * "IncassaConto" build, print or save the till document. All data passes through the shared
 * ParametriGestioneCorrente object, whose CassaCorrente lines, discounts and payments are changed
 * in place before the provider calls persist them. Screens are left through Esci, and every path
 * returns 0.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

using Libreria;
using Libreria.GestioneTabelle;

using LibreriaHotel;

using LibreriaModelStampe.Model;

using LibreriaStampe;

using GestionePuntiAddebito.Model;
using GestionePuntiAddebito.DataAccess;

using static Libreria.InfoGlobali;
using static Libreria.FunzioniControlli;
using static Libreria.FunzioniNumeriche;
using static Libreria.FunzioniStringhe;
using static Libreria.Parametri;
using static Libreria.Varie;


namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        #region CONTO

        // METODO: Terminazione del tavolo e stampa
        internal int TavoliContoStampa(string parameter)
        {
            // impAddebitiCoverServizio holds the cover amount first and then the service amount;
            // impCoverServizioSconto likewise holds the visible discount for each in turn.
            bool swAddebito;
            decimal impAddebitiCoverServizio;
            decimal impCoverServizioSconto;
            //............................................................................
            if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale != ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale)
            {
                // This copy keeps the two ScontoPercentuale values equal, which the cover and
                // service blocks rely on: they test the till's percentage but compute with the
                // charge point's. The charge point record is persisted only when the values
                // differed.
                ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale = ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale;
                provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
            }
            //............................................................................
            swAddebito = true;
            // swAddebito becomes false only when parameter is "Addebito", a reservation component
            // is set and the resource does not fiscalize charges. Any other parameter keeps it
            // true and leads to the document branch. "Addebito" with no component returns at once.
            if (parameter == "Addebito")
            {
                if ((IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti)))
                    return 0;
                // A fiscalizing resource sends "Addebito" to the document branch, where no switch
                // case matches "Addebito", so only the preparatory assignments there run.
                if (ParametriGestioneCorrente.RisorsaCorrente.swFiscalizzazioneAddebiti != true)
                    swAddebito = false;
            }
            if (!swAddebito)
            {
                // Only an explicit No cancels, and Yes is the default button. Apart from the
                // discount synchronisation above, nothing has been changed yet.
                if (MessageBox.Show("Confermi l'addebito in conto a" + Environment.NewLine + ParametriGestioneCorrente.DescrizioneCameraEntita, TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                                    MessageBoxResult.Yes) == MessageBoxResult.No)
                    return 0;
                //............................................................................
                // Calcolo sconto per cliente fornitore da emettere in addebito e ricalcolo servizio per tavoli nelle casse
                if (!(ParametriGestioneCorrente.OspiteCamera == null || IsNullOrZero(ParametriGestioneCorrente.OspiteCamera.ValoreSconto)) || 
                    (ParametriGestioneCorrente.EntitaCorrente != null && !IsNullOrZero(ParametriGestioneCorrente.EntitaCorrente.ValoreSconto)))
                {
                    // These defaults apply when neither guest nor entity sets the flags: every
                    // line is discounted and ScontoEvidenziato is left untouched.
                    bool swScontoSoloFood = false;
                    decimal valoreSconto = 0;
                    bool swValoreScontoEvidenzaPrezzi = true;

                    // Guest values are read first and entity values after, so when both carry a
                    // discount the entity's percentage wins. Each entity flag overrides the
                    // guest's only when it is non-null.
                    if (ParametriGestioneCorrente.OspiteCamera != null && !IsNullOrZero(ParametriGestioneCorrente.OspiteCamera.ValoreSconto))
                    {
                        valoreSconto = (decimal)ParametriGestioneCorrente.OspiteCamera.ValoreSconto;
                        if (ParametriGestioneCorrente.OspiteCamera.swValoreScontoSoloFood != null)
                            swScontoSoloFood = (bool)ParametriGestioneCorrente.OspiteCamera.swValoreScontoSoloFood;
                        if (ParametriGestioneCorrente.OspiteCamera.swValoreScontoEvidenzaPrezzi != null)
                            swValoreScontoEvidenzaPrezzi = (bool)ParametriGestioneCorrente.OspiteCamera.swValoreScontoEvidenzaPrezzi;
                    }
                    if (ParametriGestioneCorrente.EntitaCorrente != null && !IsNullOrZero(ParametriGestioneCorrente.EntitaCorrente.ValoreSconto))
                    {
                        valoreSconto = (decimal)ParametriGestioneCorrente.EntitaCorrente.ValoreSconto;
                        if (ParametriGestioneCorrente.EntitaCorrente.swValoreScontoSoloFood != null)
                            swScontoSoloFood = (bool)ParametriGestioneCorrente.EntitaCorrente.swValoreScontoSoloFood;
                        if (ParametriGestioneCorrente.EntitaCorrente.swValoreScontoEvidenzaPrezzi != null)
                            swValoreScontoEvidenzaPrezzi = (bool)ParametriGestioneCorrente.EntitaCorrente.swValoreScontoEvidenzaPrezzi;
                    }
                    // totAddebiti sums the net value of the lines, and CassaCorrente.Servizio is
                    // then replaced by that total times RisorsaCorrente.PercentualeServizio. This
                    // happens only if a service was already present and the total is positive.
                    // Example: one line with Quantita 2, Valore 10.00 and a 15% discount gives 2 ×
                    // 8.50 = 17.00, and a 10% service becomes 1.70.
                    decimal totAddebiti = 0;
                    foreach (Addebiti record in ParametriGestioneCorrente.CassaCorrente.ListaAddebiti)
                    {
                        // Lines with a null or zero Valore keep their existing discount and add
                        // nothing to the total.
                        if (!IsNullOrZero(record.Valore))
                        {
                            // Sconto is per unit and rounded to two decimals: Valore 10.00 at 15%
                            // gives 1.50.
                            record.Sconto = Math.Round((record.Valore * valoreSconto) / 100, 2);
                            // ScontoEvidenziato mirrors the discount only when prices are not
                            // meant to show it; otherwise it keeps whatever value the line already
                            // had.
                            if (!swValoreScontoEvidenzaPrezzi)
                                record.ScontoEvidenziato = record.Sconto;
                            // With the food-only flag, lines outside the food goods group get no
                            // discount, visible or not, and count at full Valore in the total.
                            if (swScontoSoloFood && !record.swSoloFoodGruppoMerceologico)
                            {
                                record.Sconto = 0;
                                record.ScontoEvidenziato = 0;
                            }
                            totAddebiti += record.Quantita * (record.Valore - record.Sconto);
                        }
                    }
                    //........................................................
                    // Calcolo nuovo servizio
                    if (!IsNullOrZero(ParametriGestioneCorrente.CassaCorrente.Servizio) && totAddebiti > 0)
                        ParametriGestioneCorrente.CassaCorrente.Servizio = Math.Round((totAddebiti * (decimal)ParametriGestioneCorrente.RisorsaCorrente.PercentualeServizio) / 100, 2);
                }
                //............................................................................
                // Cover + Servizio
                if (!IsNullOrZero(ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoCoperto) && !IsNullOrZero(ParametriGestioneCorrente.CassaCorrente.CopertiImporto))
                {
                    // The cover and service lines are appended after the discount loop, so the
                    // guest or entity percentage never reaches them; only the charge point's
                    // ScontoPercentuale is used.
                    impAddebitiCoverServizio = (decimal)ParametriGestioneCorrente.CassaCorrente.CopertiImportoUnitario;
                    // With swScontoEvidenziato false, the discount is folded into the price: a
                    // unit of 2.50 at 10% becomes 2.25 with Sconto 0. With it true, the price
                    // stays 2.50 and the 0.25 goes into Sconto and ScontoEvidenziato below.
                    if (!IsNullOrZero(ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale) && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == false)
                        impAddebitiCoverServizio = impAddebitiCoverServizio - Math.Round(((decimal)impAddebitiCoverServizio * (decimal)ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale) / 100, 2);
                    // A fresh Addebiti is stored in ParametriGestioneCorrente.AddebitoCoperto and
                    // filled by AggiungiAddebitoCopertoServizio with the cover code, cover count
                    // and unit amount. The till list separately gets its own COPERTI line.
                    ParametriGestioneCorrente.AddebitoCoperto = new Addebiti();
                    AggiungiAddebitoCopertoServizio(ParametriGestioneCorrente.AddebitoCoperto,
                                                    (int)ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoCoperto,
                                                    (int)ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti,
                                                    impAddebitiCoverServizio);
                    impCoverServizioSconto = 0;
                    if (!IsNullOrZero(ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale) && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == true)
                        impCoverServizioSconto = Math.Round(((decimal)impAddebitiCoverServizio * (decimal)ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale) / 100, 2);
                    // Quantita is the cover count and Valore the unit amount, so the line is worth
                    // Coperti times the unit price, discounted or not.
                    ParametriGestioneCorrente.CassaCorrente.ListaAddebiti.Add(new Addebiti
                    {
                        IdServizi = (int)ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoCoperto,
                        Quantita = (int)ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti,
                        DescrizioneServizio = "COPERTI",
                        Valore = impAddebitiCoverServizio,
                        Sconto = impCoverServizioSconto,
                        ScontoEvidenziato = impCoverServizioSconto
                    });
                }
                // The service line is a single unit. Bridator amount may already have been recalculated
                // from the discounted total above.
                if (!IsNullOrZero(ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoServizio) && !IsNullOrZero(ParametriGestioneCorrente.CassaCorrente.Servizio))
                {
                    // Same two discount modes as the cover line, but quantity is fixed at 1, so
                    // Valore is the whole service amount. At 10%, 1.70 becomes 1.53 when the
                    // discount is folded in, or stays 1.70 with Sconto 0.17.
                    impAddebitiCoverServizio = (decimal)ParametriGestioneCorrente.CassaCorrente.Servizio;
                    if (!IsNullOrZero(ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale) && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == false)
                        impAddebitiCoverServizio = impAddebitiCoverServizio - Math.Round(((decimal)impAddebitiCoverServizio * (decimal)ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale) / 100, 2);
                    // AddebitoServizio is rebuilt here only when a service code and amount exist;
                    // otherwise it is not touched by this call.
                    ParametriGestioneCorrente.AddebitoServizio = new Addebiti();
                    AggiungiAddebitoCopertoServizio(ParametriGestioneCorrente.AddebitoServizio,
                                                    (int)ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoServizio,
                                                    1,
                                                    impAddebitiCoverServizio);
                    impCoverServizioSconto = 0;
                    if (!IsNullOrZero(ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale) && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.swScontoEvidenziato == true)
                        impCoverServizioSconto = Math.Round(((decimal)impAddebitiCoverServizio * (decimal)ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale) / 100, 2);
                    ParametriGestioneCorrente.CassaCorrente.ListaAddebiti.Add(new Addebiti
                    {
                        IdServizi = (int)ParametriGestioneCorrente.DGRistoCorrente.CodiceAddebitoServizio,
                        Quantita = 1,
                        DescrizioneServizio = "SERVIZIO",
                        Valore = impAddebitiCoverServizio,
                        Sconto = impCoverServizioSconto,
                        ScontoEvidenziato = impCoverServizioSconto
                    });
                }
                //............................................................................
                // Incremento la numerazione buono hotel
                ParametriGestioneCorrente.NumeroBuono = Varie.GetNumerazione("BUONOHOTEL", 0, 0, ParametriGestioneCorrente.DataLavoro.Year, RisorsaRepartoCorrente, "", true);
                // The voucher number comes from the BUONOHOTEL counter for the working-date year
                // and the resource's department. It is set before AggiornaAddebitiClientiCasa
                // receives ParametriGestioneCorrente, which by then also holds the appended
                // COPERTI and SERVIZIO lines.
                provider.AggiornaAddebitiClientiCasa(ParametriGestioneCorrente);
                // After saving, RepartoCorrente is replaced by a Tabelle that carries only the
                // department Id.
                ParametriGestioneCorrente.RepartoCorrente = new Tabelle
                {
                    Id = RisorsaRepartoCorrente
                };
                //...................................
                // Stampante buono hotel da installare
                //...................................
                // Visual
                if (InfoGlobali.LicenzaUso != "160")
                {
                    // Voucher printing runs only when LicenzaUso differs from "160", and only
                    // roles of type BUONOHOTEL are considered.
                    ObservableCollection<StampantiRuoli> TempListaStampantiRuoli = new ObservableCollection<StampantiRuoli>(ListaStampantiRuoli.Where(z => z.Tipo == "BUONOHOTEL"));
                    //.........................................
                    StampantiRuoli record = TempListaStampantiRuoli.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdGruppoMerceologico == null && z.IdArticolo == null);
                    if (record != null && ListaStampantiInstallate.FirstOrDefault(z => z == record.NomeStampante) != null)
                    {
                        // A role that also matches this terminal's upper-cased name takes
                        // precedence. The installed-printer test was made on the resource-wide
                        // role before this swap.
                        if (TempListaStampantiRuoli.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdAccessi == InfoGlobali.NomeTerminale.ToUpper() && z.IdGruppoMerceologico == null && z.IdArticolo == null) != null)
                            record = TempListaStampantiRuoli.FirstOrDefault(z => z.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id && z.IdAccessi == InfoGlobali.NomeTerminale.ToUpper() && z.IdGruppoMerceologico == null && z.IdArticolo == null);
                        // BuoniHotelRecord holds the single voucher. Once its lines and discount
                        // are set, it is passed to ControlloPersonalizzazioni.RichiamoMetodo with
                        // "Hotel.Buono" and "StampaDocumento".
                        var BuoniHotelRecord = new ObservableCollection<BuoniHotel>();
                        // record1 is the voucher header. Bridator detail lines are added below, so the
                        // object sent to print is the same one filled here.
                        BuoniHotel record1 = PreparaRecordBuoniHotel(record.NomeStampante);
                        BuoniHotelRecord.Add(record1);
                        // imponibile sums each detail's TotalePrezzo. When it is non-zero, the
                        // voucher Sconto becomes the charge point percentage of it, rounded:
                        // 120.00 at 10% gives 12.00.
                        decimal imponibile = 0;
                        // ListaDividiContoDettaglio is used only when the till or bridator line list is
                        // null. The lines just added above assume they are not null.
                        if (ParametriGestioneCorrente.CassaCorrente != null && ParametriGestioneCorrente.CassaCorrente.ListaAddebiti != null)
                        {
                            foreach (Addebiti record2 in ParametriGestioneCorrente.CassaCorrente.ListaAddebiti)
                            {
                                BuoniHotelDettaglio record3 = new BuoniHotelDettaglio();
                                record3.Quantita = record2.Quantita;
                                record3.Servizio = record2.DescrizioneServizio;
                                // Unit price net of bridator discount. TotalePrezzo is taken from the
                                // line as computed elsewhere.
                                record3.Prezzo = (record2.Valore - record2.Sconto);
                                record3.TotalePrezzo = record2.TotalePrezzo;
                                imponibile += record3.TotalePrezzo;
                                record1.BuoniHotelDettaglio.Add(record3);
                            }
                        }
                        else
                        {
                            // Details from ListaDividiContoDettaglio are built the same way, so
                            // either source yields Prezzo as Valore minus Sconto and adds
                            // TotalePrezzo to imponibile.
                            foreach (Addebiti record2 in ListaDividiContoDettaglio)
                            {
                                BuoniHotelDettaglio record3 = new BuoniHotelDettaglio();
                                record3.Quantita = record2.Quantita;
                                record3.Servizio = record2.DescrizioneServizio;
                                record3.Prezzo = (record2.Valore - record2.Sconto);
                                record3.TotalePrezzo = record2.TotalePrezzo;
                                imponibile += record3.TotalePrezzo;
                                record1.BuoniHotelDettaglio.Add(record3);
                            }
                        }
                        //................................
                        // Calcolo dello sconto
                        if (imponibile != 0 && !IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale))
                            record1.Sconto = Math.Round(((decimal)imponibile * (decimal)ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale) / 100, 2);
                        //.........................................
                        ControlloPersonalizzazioni.RichiamoMetodo(this, BuoniHotelRecord, "Hotel.Buono", "StampaDocumento");
                    }
                }
                //...................................
                // Cover manager e invio comanda conforme...
                if (!string.IsNullOrEmpty(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdMappatura) && controlloattivazionemodulo(66, ParametriGestioneCorrente.DataLavoro) == true)
                    CoverManagerPost("C");
                //...................................
                InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);
                // Before leaving, CoverManagerPost("C") runs when the charge point has an
                // IdMappatura and controlloattivazionemodulo(66, DataLavoro) returns true. The
                // page is then re-enabled, and Esci gets 3 for a split bill and 2 otherwise.
                if (ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.DividiConto)
                    Esci(3);
                else
                    Esci(2);
            }
            else
            {
                // The original document type is kept so a preview can put "SF" back afterwards.
                // For Stampa nothing restores it, so the "RF" change stays in CassaCorrente.
                string swVisualizzaSegueFattura = ParametriGestioneCorrente.CassaCorrente.TipoDocumento;
                if (ParametriGestioneCorrente.CassaCorrente.TipoDocumento == "SF" && (parameter == "Anteprima" || parameter == "Stampa"))
                {
                    // For a preview or print, "SF" becomes a deferred receipt: type "RF",
                    // swDifferito true and Addebito "A".
                    ParametriGestioneCorrente.CassaCorrente.TipoDocumento = "RF";
                    ParametriGestioneCorrente.CassaCorrente.DescrizioneTipoDocumento = "RICEVUTA FISCALE";
                    ParametriGestioneCorrente.CassaCorrente.swDifferito = true;
                    ParametriGestioneCorrente.CassaCorrente.Addebito = "A";
                }
                //............................................................................
                // Se risorsa di tipo fiscalizzazioni non emetto addebito ma ricevuta fiscale
                if (ParametriGestioneCorrente.RisorsaCorrente.swFiscalizzazioneAddebiti == true &&
                    !IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti) &&
                    IsNullOrZero(ParametriGestioneCorrente.CassaCorrente.CorrispettivoNonPagato))
                {
                    // For a fiscalizing resource with a reservation component, the whole
                    // NettoAPagare is recorded as unpaid and the component becomes the payer.
                    // Requiring CorrispettivoNonPagato to be empty keeps an existing value from
                    // being overwritten on a later call.
                    ParametriGestioneCorrente.CassaCorrente.IdComponentePagante = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti;
                    ParametriGestioneCorrente.CassaCorrente.CorrispettivoNonPagato = ParametriGestioneCorrente.CassaCorrente.NettoAPagare;
                }
                //............................................................................
                ListaConti = new ObservableCollection<ContiHotel>();
                //............................................................................
                // Verifiche prima di emettere il documento
                if (parameter == "Stampa")
                {
                    //...................................
                    // Verifiche:
                    //    Cliente intestatario intestatario corretto
                    //    Mancanza codice fiscale o partita iva
                    //    Sezionale corretto
                    if (ParametriGestioneCorrente.CassaCorrente.TipoDocumento == "FT")
                    {
                        // Only invoices ("FT") need an addressee, and a missing one stops the
                        // print with a message.
                        if (ParametriGestioneCorrente.CassaCorrente.Intestatario == null)
                        {
                            MessageBox.Show("Attenzione manca intestatario documento!", TitoloMessaggio,
                                            MessageBoxButton.OK, MessageBoxImage.Question);
                            return 0;
                        }
                        //........................................
                        if (string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.Intestatario.CodiceFiscale) &&
                            string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.Intestatario.PartitaIva))
                        {
                            // A missing tax code and VAT number only warns; No is the default and
                            // aborts the print.
                            if (MessageBox.Show("Mancano codice fiscale e/o partita IVA! Continuo?", TitoloMessaggio,
                                                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                                return 0;
                        }
                    }
                    //........................................
                    if (!IsNullOrZero(VarieHotel.GetObviTix().ContoSezionaleMax) && ParametriGestioneCorrente.CassaCorrente.Sezionale > VarieHotel.GetObviTix().ContoSezionaleMax)
                    {
                        // When set, ContoSezionaleMax from VarieHotel.GetObviTix() caps the
                        // section number. The separate check below rejects anything above 9
                        // regardless, so a cap of 12 still leaves an effective limit of 9.
                        MessageBox.Show("ATTENZIONE! Sezionale non corretto.", TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        return 0;
                    }
                    //........................................
                    if (ParametriGestioneCorrente.CassaCorrente.Sezionale > 9)
                    {
                        MessageBox.Show("ATTENZIONE! Sezionale non corretto.", TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        return 0;
                    }
                }
                //............................................................................
                InfoGlobali.IdStrutturaRicettivaCorrente = ParametriGestioneCorrente.StrutturaRicettivaCorrente.Id;
                // IdStrutturaRicettivaCorrente is set globally just before this switch. Parameters
                // outside the four cases below print and save nothing.
                switch (parameter)
                {
                    case "Anteprima":
                        // TavoliContoStampaCreaDocumento fills ListaConti, which was emptied
                        // above. The code reads ListaConti[0] after a true result, so it expects
                        // at least one account there.
                        if (!TavoliContoStampaCreaDocumento(true))
                            return 0;
                        //...................................
                        ListaConti[0].swFinestra = true;
                        ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.ContoRistorante", "StampaDocumento");
                        // After the preview, the type and description go back to "SF", while
                        // swDifferito and Addebito stay as set for the receipt.
                        if (swVisualizzaSegueFattura == "SF")
                        {
                            ParametriGestioneCorrente.CassaCorrente.TipoDocumento = "SF";
                            ParametriGestioneCorrente.CassaCorrente.DescrizioneTipoDocumento = "SEGUE FATTURA";
                        }
                        break;
                    case "Stampa":
                        if (!IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti))
                        {
                            // The charged entity is looked up in ListaEntitaAddebito by the
                            // reservation component id.
                            EntitaAddebito recordEntita = ListaEntitaAddebito.FirstOrDefault(z => z.Id == ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti);
                            // An entity marked swEscludiProduzione gets no fiscal document. It
                            // becomes EntitaCorrente, AggiornaAddebitoFuoriProduzione persists the
                            // charge and the screen closes with Esci(2).
                            if (recordEntita != null && recordEntita.swEscludiProduzione == true)
                            {
                                ParametriGestioneCorrente.EntitaCorrente = recordEntita;
                                provider.AggiornaAddebitoFuoriProduzione(ParametriGestioneCorrente);
                                Esci(2);
                            }
                            else
                            {
                                // Otherwise the steps match those for a bill without a reservation
                                // component, further below.
                                if (!TavoliContoStampaCreaDocumento(false))
                                    return 0;
                                //...................................
                                // Per post da est per Aggiornamento informazioni in sicrifisco e/o emissione documento fiscale
                                if (ParametriGestioneCorrente.CassaCorrente.Sezionale == 9)
                                    ListaConti[0].swFinestra = true;
                                //...................................
                                ParametriGestioneCorrente.swModificaConto = false;
                                // While the printed bill waits, editing and exiting are blocked
                                // and the page is disabled. Confirm is shown; Collect is hidden
                                // when the bill is charged to a component or has a
                                // ClienteFornitore.
                                ParametriGestioneCorrente.swEsciConto = false;
                                InfoGlobali.ChiudiPaginaAbilitaDisabilita(false);
                                ParametriGestioneCorrente.swContoConferma = Visibility.Visible;
                                ParametriGestioneCorrente.swContoIncassa = Visibility.Visible;
                                if (!IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti))
                                    ParametriGestioneCorrente.swContoIncassa = Visibility.Hidden;
                                if (ParametriGestioneCorrente.CassaCorrente.ClienteFornitore != null)
                                    ParametriGestioneCorrente.swContoIncassa = Visibility.Hidden;
                                //...................................
                                if (!StampaDocumento())
                                {
                                    // If StampaDocumento reports failure, the flags return to the
                                    // editable state with both buttons hidden, so the user can
                                    // correct the bill and print again.
                                    ParametriGestioneCorrente.swModificaConto = true;
                                    ParametriGestioneCorrente.swEsciConto = true;
                                    InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);
                                    ParametriGestioneCorrente.swContoConferma = Visibility.Hidden;
                                    ParametriGestioneCorrente.swContoIncassa = Visibility.Hidden;
                                }
                            }
                        }
                        else
                        {
                            // Same sequence as the component path: build the document, open the
                            // window for section 9, lock the page and print.
                            if (!TavoliContoStampaCreaDocumento(false))
                                return 0;
                            //...................................
                            // Per post da est per Aggiornamento informazioni in sicrifisco e/o emissione documento fiscale
                            if (ParametriGestioneCorrente.CassaCorrente.Sezionale == 9)
                                ListaConti[0].swFinestra = true;
                            //...................................
                            ParametriGestioneCorrente.swModificaConto = false;
                            ParametriGestioneCorrente.swEsciConto = false;
                            InfoGlobali.ChiudiPaginaAbilitaDisabilita(false);
                            ParametriGestioneCorrente.swContoConferma = Visibility.Visible;
                            ParametriGestioneCorrente.swContoIncassa = Visibility.Visible;
                            if (!IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti))
                                ParametriGestioneCorrente.swContoIncassa = Visibility.Hidden;
                            if (ParametriGestioneCorrente.CassaCorrente.ClienteFornitore != null)
                                ParametriGestioneCorrente.swContoIncassa = Visibility.Hidden;
                            //...................................
                            if (!StampaDocumento())
                            {
                                ParametriGestioneCorrente.swModificaConto = true;
                                ParametriGestioneCorrente.swEsciConto = true;
                                InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);
                                ParametriGestioneCorrente.swContoConferma = Visibility.Hidden;
                                ParametriGestioneCorrente.swContoIncassa = Visibility.Hidden;
                            }
                        }
                        break;
                    case "ConfermaConto":
                    case "IncassaConto":
                        //...................................
                        // IncassaConto o  ConfermaConto
                        string Stato = "C";
                        // Stato is "C" for ConfermaConto, and also for IncassaConto when the
                        // charge point already has a till id. IncassaConto without one saves with
                        // "R", and only "C" triggers the cover manager post afterwards.
                        if (parameter == "IncassaConto" && IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdCassa))
                            Stato = "R";
                        //***********************************
                        // Verifica pagamento documento
                        if (!IsNullOrZero(ParametriGestioneCorrente.CassaCorrente.NettoAPagare) && ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Count() == 0)
                        {
                            // With an amount due and no payments, one cash payment for the whole
                            // NettoAPagare is added, using the first type flagged swContanti. If
                            // no such type exists, the list stays empty.
                            Tipiincassi record1 = ListaTipiIncassi.FirstOrDefault(z => z.swContanti == true);
                            if (record1 != null)
                                ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Add(new Cassaincassi
                                {
                                    IdTipoIncasso = record1.Id,
                                    Descrizione = record1.Descrizione,
                                    Valore = (decimal)ParametriGestioneCorrente.CassaCorrente.NettoAPagare
                                });
                        }
                        //...................................
                        // Valido incassato
                        if (!IsNullOrZero(ParametriGestioneCorrente.CassaCorrente.NettoAPagare))
                        {
                            // ScontoCassa is 0 unless the till carries a non-zero value.
                            decimal ScontoCassa = 0;
                            if (!IsNullOrZero(ParametriGestioneCorrente.CassaCorrente.ScontoCassa))
                                ScontoCassa = (decimal)ParametriGestioneCorrente.CassaCorrente.ScontoCassa;
                            // A single payment that does not match NettoAPagare is reset to
                            // NettoAPagare minus ScontoCassa. For example, due 50.00, paid 45.00,
                            // discount 5.00 gives 45.00; due 50.00, paid 40.00, no discount gives
                            // 50.00.
                            if (ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Count() == 1 && ParametriGestioneCorrente.CassaCorrente.NettoAPagare != ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Sum(z => z.Valore))
                                ParametriGestioneCorrente.CassaCorrente.ListaIncassi.FirstOrDefault().Valore = ((decimal)ParametriGestioneCorrente.CassaCorrente.NettoAPagare - ScontoCassa);
                            // Several payments that do not sum to the amount due only raise a
                            // warning, and the save below still runs.
                            if (ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Count() > 1 && ParametriGestioneCorrente.CassaCorrente.NettoAPagare != ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Sum(z => z.Valore))
                                MessageBox.Show("Attenzione verificare i tipi di incasso", TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        }
                        //...................................
                        provider.AggiornaCassa(ParametriGestioneCorrente, Stato);
                        // AggiornaDatiRT follows the till save by provider.AggiornaCassa with the
                        // chosen Stato, on both confirm and collect.
                        AggiornaDatiRT();
                        //...................................
                        // Cover manager
                        if (Stato == "C" && !string.IsNullOrEmpty(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdMappatura) && controlloattivazionemodulo(66, ParametriGestioneCorrente.DataLavoro) == true)
                            CoverManagerPost("C");
                        //...................................
                        InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);
                        // As in the charge branch, the page is re-enabled and then the split-bill
                        // view exits with 3 and the others with 2.
                        if (ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.DividiConto)
                            Esci(3);
                        else
                            Esci(2);
                        break;
                }
            }
            // Cancellations, failures and completed saves all return 0, so callers cannot tell
            // them apart from the result.
            return 0;
        } // FINE metodo TavoliContoStampa
        #endregion
    }
}
