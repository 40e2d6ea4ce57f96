/*
 * Closes or sends out the charges of the current charge point, taking one of two paths on the
 * restaurant flag. The non-restaurant path checks the cash register when charges are fiscalised,
 * applies discounts, prints a voucher, saves the charges and sets the header state to "C", then
 * for a room guest builds and prints a fiscal document and updates the cash record. The restaurant
 * path either prints one summary ticket with totals, service, covers, discount and deposits, or
 * splits the ordered lines into one kitchen ticket per printer, numbers the order and saves the
 * header and charges without closing it. All paths read and change the shared
 * ParametriGestioneCorrente, ListaOrdinato and provider, and the flag argument decides whether the
 * order is cleared and the view left with Esci(2) at the end.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls.Primitives;
using Libreria;
using LibreriaStampe;
using LibreriaModelStampe.Model;
using Controlli;
using GestionePuntiAddebito.Model;
using GestionePuntiAddebito.DataAccess;
using GestioneAnagrafica;
namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// swlistaordinatoclear only matters at the end of the method; the early returns after a
        /// register error or a failed document build skip the clearing, so the order stays on
        /// screen.
        /// </summary>
        private void GestioneStampaAddebito(bool swlistaordinatoclear)
        {
            if (ParametriGestioneCorrente.swRistorante == false)
            {
                // The same guest-plus-fiscalisation condition guards the fiscal document further
                // down, so the register is checked before anything is saved or printed and a
                // register fault stops the whole close.
                if (ParametriGestioneCorrente.OspiteCamera != null && ParametriGestioneCorrente.RisorsaCorrente.swFiscalizzazioneAddebiti == true)
                {
                    // Sezionale falls back to 1 when the resource has none or zero.
                    int IdSezionaleTemp = 1;

                    if (Libreria.FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.RisorsaCorrente.Sezionale) == false)
                        IdSezionaleTemp = ParametriGestioneCorrente.RisorsaCorrente.Sezionale.Value;

                    Libreria.Model.stampantiruoli st = Stampante.ImpostaRegistratore(new LibreriaModelStampe.Model.RegistratoreCassa(), ParametriGestioneCorrente.StrutturaRicettivaCorrente.Id, IdSezionaleTemp);

                    // A non-empty Risposta is taken as an error text: it is shown and the method
                    // returns with nothing saved, printed or cleared.
                    LibreriaModelStampe.Model.RispostaRT rispostaMetodo = LibreriaStampe.RegistratoreCassa.Metodi.RegistratoreCassaFunzioni("PING", st, "", DateTime.Today);

                    if (string.IsNullOrEmpty(rispostaMetodo.Risposta) == false)
                    {
                        MessageBox.Show(rispostaMetodo.Risposta);

                        return;
                    }
                }

                // CalcoloSconto is called once for each of guest and entity that carries a
                // non-zero discount, so with both set it runs twice.
                if (ParametriGestioneCorrente.OspiteCamera != null && FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.OspiteCamera.ValoreSconto) == false)
                    CalcoloSconto();

                if (ParametriGestioneCorrente.EntitaCorrente != null && FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.EntitaCorrente.ValoreSconto) == false)
                    CalcoloSconto();

                // The voucher is printed before any save, so a failing save happens after the
                // voucher is already out.
                StampaBuono();
                // A new header (Id 0) is saved first so that the charges saved next can refer to
                // bridator id.
                if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id == 0)
                    provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);

                // Charges are saved after the header has an id, then the header is saved again
                // with state "C" to mark the point closed.
                provider.AggiornaAddebiti(ParametriGestioneCorrente, ListaOrdinato);

                ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Stato = "C";

                provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);

                if (ParametriGestioneCorrente.OspiteCamera != null && ParametriGestioneCorrente.RisorsaCorrente.swFiscalizzazioneAddebiti == true)
                {
                    // ListaConti starts empty here; TavoliContoStampaCreaDocumento has to fill it,
                    // since the heading is written into its first entry afterwards.
                    ListaConti = new ObservableCollection<ContiHotel>();

                    // VAT codes and payment types are loaded once and reused on later closes.
                    if (ListaCodiciIva == null)
                        ListaCodiciIva = provider.CaricaListaCodiciIva();

                    if (ListaTipiIncassi == null)
                        ListaTipiIncassi = provider.CaricaTipiIncasso();

                    CreaCassaCorrente();

                    string descrizione = string.Empty;
                    if (ParametriGestioneCorrente.OspiteCamera != null)
                    {
                        // The guest id becomes the header's IdPrenotazioniComponenti, and the
                        // heading joins code and description with a dash, so code 101 and
                        // description X give "101-X".
                        ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti = ParametriGestioneCorrente.OspiteCamera.Id;

                        descrizione = ParametriGestioneCorrente.OspiteCamera.Codice + "-" + ParametriGestioneCorrente.OspiteCamera.Descrizione;
                    }
                    else
                    {
                        ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti = ParametriGestioneCorrente.EntitaCorrente.Id;

                        descrizione = ParametriGestioneCorrente.EntitaCorrente.Descrizione;
                    }

                    // The paying component is the same id as the header, and the whole total is
                    // recorded as not yet paid.
                    ParametriGestioneCorrente.CassaCorrente.IdComponentePagante = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti;
                    ParametriGestioneCorrente.CassaCorrente.CorrispettivoNonPagato = ParametriGestioneCorrente.CassaCorrente.TotaleComplessivo;

                    // If the document cannot be built the method returns, but the header has
                    // already been saved as "C" by then.
                    if (TavoliContoStampaCreaDocumento(false) == false)
                        return;

                    ListaConti[0].Intestazione1 = descrizione;
                    ParametriGestioneCorrente.CassaCorrente.Intestatario = new GestioneAnagrafica.Model.Anagrafica() { RagionprineVane = descrizione };

                    // The global structure id is set just before printing, which reads it through
                    // InfoGlobali.
                    InfoGlobali.IdStrutturaRicettivaCorrente = ParametriGestioneCorrente.StrutturaRicettivaCorrente.Id;

                    // The cash record is saved as "C" and the register data updated only after the
                    // document prints.
                    if (StampaDocumento() == true)
                    {
                        provider.AggiornaCassa(ParametriGestioneCorrente, "C");
                        AggiornaDatiRT();
                    }
                }
            }
            else
            {
                // Summary ticket: this branch only prints; it calls no provider save for the
                // header or the charges.
                if (ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.RiepilogoComande)
                {
                    // Only printers flagged for summary tickets take part; with no printer for the
                    // point's role nothing is printed.
                    ObservableCollection<StampantiRuoli> listaTemp = new ObservableCollection<StampantiRuoli>(ListaStampantiRuoli.Where(x => x.swRiepilogoComande == true));

                    StampantiRuoli record = listaTemp.FirstOrDefault(x => x.IdTipoRuolo == ParametriGestioneCorrente.PuntoAddebitoCorrente.IdTipoRuolo);

                    if (record != null)
                    {
                        // When the resource's own role also has a summary printer, the choice
                        // moves to the printer whose quick-order role equals the resource role.
                        if (listaTemp.FirstOrDefault(x => x.IdTipoRuolo == ParametriGestioneCorrente.RisorsaCorrente.IdTipoRuolo) != null)
                            record = listaTemp.FirstOrDefault(x => x.IdTipoRouloComandaRapida == ParametriGestioneCorrente.RisorsaCorrente.IdTipoRuolo);

                        ObservableCollection<ComandaRistorante> comanda = new ObservableCollection<ComandaRistorante>();

                        ComandaRistorante rec = new ComandaRistorante();
                        rec.Tipo = "R";
                        rec.Stampante = record.NomeStampante;
                        rec.Sala = ParametriGestioneCorrente.RisorsaCorrente.Descrizione;
                        // The first heading line is the current date and time as text, the second
                        // the point code.
                        rec.Intestazione = System.DateTime.Now.ToString();
                        rec.Intestazione1 = ParametriGestioneCorrente.PuntoAddebitoCorrente.Codice;

                        // Covers are appended to the point code, so 4 covers give the code
                        // followed by spaces and "COPERTI 4".
                        if (FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti) == false)
                            rec.Intestazione1 += "           COPERTI " + ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti.ToString();

                        if(string.IsNullOrEmpty(ParametriGestioneCorrente.DescrizioneCameraEntita) == false)
                            rec.Intestazione3 = ParametriGestioneCorrente.DescrizioneCameraEntita;

                        rec.ComandaRistoranteDettaglio = new ObservableCollection<ComandaRistoranteDettaglio>();

                        comanda.Add(rec);

                        decimal importoTotale = 0;
                        decimal importoCoperti = 0;
                        decimal valoreSconto = 0;

                        // && binds tighter than ||, so the block runs when either the guest or the
                        // entity has a non-zero discount.
                        if (ParametriGestioneCorrente.OspiteCamera != null && FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.OspiteCamera.ValoreSconto) == false || ParametriGestioneCorrente.EntitaCorrente != null && FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.EntitaCorrente.ValoreSconto) == false)
                        {
                            bool swSoloFood = false;
                            bool swEvidenziaSconto = true;

                            decimal ValoreSconto = 0;

                            if (ParametriGestioneCorrente.OspiteCamera != null && FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.OspiteCamera.ValoreSconto) == false)
                            {
                                ValoreSconto = ParametriGestioneCorrente.OspiteCamera.ValoreSconto.Value;

                                if (ParametriGestioneCorrente.OspiteCamera.swValoreScontoSoloFood.HasValue == true)
                                    swSoloFood = ParametriGestioneCorrente.OspiteCamera.swValoreScontoSoloFood.Value;

                                if (ParametriGestioneCorrente.OspiteCamera.swValoreScontoEvidenzaPrezzi.HasValue == true)
                                    swEvidenziaSconto = ParametriGestioneCorrente.OspiteCamera.swValoreScontoEvidenzaPrezzi.Value;
                            }

                            // Entity values are read after the guest's, so when both have a
                            // discount the entity's rate and flags win.
                            if (ParametriGestioneCorrente.EntitaCorrente != null && FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.EntitaCorrente.ValoreSconto) == false)
                            {
                                ValoreSconto = ParametriGestioneCorrente.EntitaCorrente.ValoreSconto.Value;

                                if (ParametriGestioneCorrente.EntitaCorrente.swValoreScontoSoloFood.HasValue == true)
                                    swSoloFood = ParametriGestioneCorrente.EntitaCorrente.swValoreScontoSoloFood.Value;

                                if (ParametriGestioneCorrente.EntitaCorrente.swValoreScontoEvidenzaPrezzi.HasValue == true)
                                    swEvidenziaSconto = ParametriGestioneCorrente.EntitaCorrente.swValoreScontoEvidenzaPrezzi.Value;
                            }

                            // Each line with a value gets Sconto = Valore × rate / 100, rounded to
                            // 2 places, e.g. 12.50 at 10% gives 1.25; with swSoloFood only lines
                            // of a food goods group are discounted, and the value is written onto
                            // the shared ListaComandeTutte items.
                            foreach (Addebiti record1 in ListaComandeTutte)
                            {
                                if (FunzioniNumeriche.IsNullOrZero(record1.Valore) == false)
                                {
                                    if (swSoloFood == true)
                                    {
                                        if (record1.swSoloFoodGruppoMerceologico == false)
                                            continue;
                                    }

                                    record1.Sconto = Math.Round(record1.Valore * ValoreSconto / 100, 2);

                                    // When prices are not to show the discount, the same amount is
                                    // also copied to ScontoEvidenziato.
                                    if (swEvidenziaSconto == false)
                                        record1.ScontoEvidenziato = record1.Sconto;
                                }
                            }
                        }

                        // Each line prints (Valore − Sconto) × Quantita rounded to 2 places, e.g.
                        // (12.50 − 1.25) × 2 = 22.50, which is added to the running total.
                        foreach (Addebiti record1 in ListaComandeTutte)
                        {
                            ComandaRistoranteDettaglio rec1 = new ComandaRistoranteDettaglio();

                            rec1.Quantita = record1.Quantita;
                            rec1.Servizio = record1.DescrizioneServizio;

                            if (string.IsNullOrEmpty(record1.DescrizioneServizioPerStampa) == false)
                                rec1.Servizio = record1.DescrizioneServizioPerStampa;

                            if (FunzioniNumeriche.IsNullOrZero(record1.Valore) == false && FunzioniNumeriche.IsNullOrZero(rec1.Quantita) == false)
                            {
                                decimal importoTemp = Math.Round((record1.Valore - record1.Sconto) * rec1.Quantita, 2);

                                rec1.Prezzo = importoTemp;

                                importoTotale += importoTemp;

                                rec.ComandaRistoranteDettaglio.Add(rec1);
                            }
                            else
                            {
                                // Lines with no value or no quantity are left off the ticket,
                                // except under the three licence codes listed here, where they
                                // print without a price.
                                if (InfoGlobali.LicenzaUso == "723" || InfoGlobali.LicenzaUso == "160" || InfoGlobali.LicenzaUso == "1087")
                                    rec.ComandaRistoranteDettaglio.Add(rec1);
                            }
                        }

                        // Covers cost Coperti × ImportoCoperto, e.g. 4 × 2.00 = 8.00, and are kept
                        // apart from importoTotale, so service is not charged on them.
                        if (FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti) == false && FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.RisorsaCorrente.ImportoCoperto) == false)
                        {
                            rec.Coperto = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti * ParametriGestioneCorrente.RisorsaCorrente.ImportoCoperto;
                            importoCoperti = rec.Coperto.Value;
                        }

                        // Service is a percentage of the lines only, e.g. 100.00 at 10% gives
                        // 10.00, and is then added into importoTotale.
                        if (importoTotale != 0 && FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.RisorsaCorrente.PercentualeServizio) == false)
                        {
                            rec.Servizio = Math.Round(importoTotale * ParametriGestioneCorrente.RisorsaCorrente.PercentualeServizio.Value / 100, 2);

                            // For licence "271" without a room guest the service is forced to 0,
                            // which then adds nothing to the total.
                            if (InfoGlobali.LicenzaUso == "271" && ParametriGestioneCorrente.OspiteCamera == null)
                                rec.Servizio = 0;

                            importoTotale += rec.Servizio.Value;
                        }

                        // The header discount is taken on lines plus service plus covers, e.g.
                        // (110.00 + 8.00) × 5% = 5.90; it is stored on the ticket and not
                        // subtracted from importoTotale.
                        if (importoTotale != 0 && FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale) == false)
                            rec.Sconto = Math.Round((importoTotale + importoCoperti) * ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ScontoPercentuale.Value / 100, 2);

                        // Charges from other departments are added only if the user answers Yes;
                        // they are priced Valore × Quantita with no line discount and, coming
                        // after service and header discount, bear neither.
                        if (ListaAddebitiEntitaAddebito != null && ListaAddebitiEntitaAddebito.Count() > 0)
                        {
                            if (MessageBox.Show("Attezione per questa entità esistono addebiti maturati in altri reparti. Li aggiungo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Information, MessageBoxResult.No) == MessageBoxResult.Yes)
                            {
                                foreach (Addebiti record1 in ListaAddebitiEntitaAddebito)
                                {
                                    ComandaRistoranteDettaglio rec1 = new ComandaRistoranteDettaglio();
                                    rec1.Quantita = record1.Quantita;
                                    rec1.Servizio = record1.DescrizioneServizio;

                                    if (string.IsNullOrEmpty(record1.DescrizioneServizioPerStampa) == false)
                                        rec1.Servizio = record1.DescrizioneServizioPerStampa;

                                    if (FunzioniNumeriche.IsNullOrZero(record1.Valore) == false && FunzioniNumeriche.IsNullOrZero(rec1.Quantita) == false)
                                    {
                                        rec1.Prezzo = Math.Round(record1.Valore * rec1.Quantita, 2);

                                        importoTotale += rec1.Prezzo;

                                        rec.ComandaRistoranteDettaglio.Add(rec1);
                                    }
                                }
                            }
                        }

                        // Deposits are read only when the header has a registry id.
                        if (FunzioniNumeriche.IsNullOrZero(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdAnagrafica) == false)
                        {
                            ObservableCollection<Cassaacconti> listaAcconti = provider.CaricaCassaAcconti(ParametriGestioneCorrente.StrutturaRicettivaCorrente.Id, ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdAnagrafica.Value);

                            if (listaAcconti != null)
                            {
                                // Each deposit uses up to what is left of the total, e.g. total 50
                                // with deposits 30 and 40 uses 30 then 20, leaving 0 and an
                                // Acconto of 50; Residuo is overwritten with the amount used.
                                foreach (Cassaacconti record1 in listaAcconti)
                                {
                                    decimal residuo = record1.Residuo;

                                    if (residuo > importoTotale)
                                        residuo = importoTotale;

                                    importoTotale -= residuo;

                                    record1.Residuo = residuo;

                                    rec.Acconto = FunzioniNumeriche.AggiungiValore(rec.Acconto, residuo);
                                }
                            }
                        }

                        // The ticket is printed by calling StampaDocumento by name through the
                        // customisation hook.
                        LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, comanda, "Hotel.ComandaRistorante", "StampaDocumento");
                    }
                }
                else
                {
                    // Kitchen tickets: only printers flagged for JavaPOS sending can receive
                    // lines.
                    ObservableCollection<StampantiRuoli> listaJava = new ObservableCollection<StampantiRuoli>(ListaStampantiRuoli.Where(x => x.swInvioJavaPOS == true));

                    // The 25-dash line marks the end of a course and is matched by value later
                    // when placing the department note.
                    string separazioneu = new string('-', 25);

                    // Editing an existing order keeps bridator order number; every other choice takes
                    // the next number for the working year.
                    if (ParametriGestioneCorrente.RistoranteTipoScelta != TipoSceltaRistorante.ModificaOrdinazioni)
                        ParametriGestioneCorrente.NumeroComanda = Varie.GetNumerazione("COMRISTO", 0, 0, ParametriGestioneCorrente.DataLavoro.Year, 0, "", true);

                    // RepartoCorrente is replaced by a new record carrying only the resource's
                    // department id.
                    ParametriGestioneCorrente.RepartoCorrente = new Libreria.GestioneTabelle.Tabelle();
                    ParametriGestioneCorrente.RepartoCorrente.Id = RisorsaRepartoCorrente;

                    // Answering No when editing skips all printing, but the header and charges are
                    // still saved below.
                    bool swStampa = true;

                    if (ParametriGestioneCorrente.RistoranteTipoScelta == TipoSceltaRistorante.ModificaOrdinazioni)
                    {
                        if (MessageBox.Show("Vuoi stampare la modifica alla comanda?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                            swStampa = false;
                    }

                    if (swStampa == true)
                    {
                        // maxlivello is the course number stamped on each line; after a line
                        // flagged swSepara it goes up, so lines A, B (separate), C get courses 1,
                        // 1, 2.
                        byte? maxlivello = 1;

                        Dictionary<string, ObservableCollection<ComandaRistorante>> listacomande = new Dictionary<string, ObservableCollection<ComandaRistorante>>();

                        foreach (Ordinato record in ListaOrdinato)
                        {
                            record.ComandaOrdine = maxlivello;

                            // Printer choice: the line's target role first, then the resource
                            // role, and finally, if a printer exists for the resource's
                            // quick-order role, the one matched by quick-order role; lines with no
                            // printer are not printed.
                            StampantiRuoli recordstampante = listaJava.FirstOrDefault(x => x.IdTipoRuolo == record.IdTipoRuoloStampanteDestinazione);

                            if (recordstampante == null)
                                recordstampante = listaJava.FirstOrDefault(x => x.IdTipoRuolo == ParametriGestioneCorrente.RisorsaCorrente.IdTipoRuolo);

                            if (listaJava.FirstOrDefault(x => x.IdTipoRuolo == ParametriGestioneCorrente.RisorsaCorrente.IdTipoRuoloComandaRapida) != null)
                                recordstampante = listaJava.FirstOrDefault(x => x.IdTipoRouloComandaRapida == ParametriGestioneCorrente.RisorsaCorrente.IdTipoRuoloComandaRapida);

                            if (recordstampante != null)
                            {
                                ObservableCollection<ComandaRistorante> stampa = new ObservableCollection<ComandaRistorante>();

                                // Each line starts its own ticket, which is merged below into the
                                // first ticket already held for that printer, giving one ticket
                                // per printer with lines in order.
                                ComandaRistorante comanda = PreparaRecordComandaRistorante(recordstampante.NomeStampante);
                                stampa.Add(comanda);

                                comanda.ComandaRistoranteDettaglio.Add(PreparaRecordComandaRistoranteDettaglio(record));

                                if (record.ListaAddebitiAnnotazioni != null)
                                {
                                    // Notes print as extra rows indented by 10 spaces, with their
                                    // quantity cast to int.
                                    foreach (Addebitiannotazioni record1 in record.ListaAddebitiAnnotazioni)
                                        comanda.ComandaRistoranteDettaglio.Add(new ComandaRistoranteDettaglio() { Quantita = (int)record1.Quantita, Servizio = new string(' ', 10) + record1.Descrizione });
                                }

                                // A separate-flagged line is followed by the dash row on the
                                // ticket and closes its course.
                                if (record.swSepara == true)
                                {
                                    comanda.ComandaRistoranteDettaglio.Add(new ComandaRistoranteDettaglio() { Servizio = separazioneu });

                                    maxlivello = (byte?) (maxlivello + 1);
                                }

                                if (listacomande.ContainsKey(recordstampante.NomeStampante) == false)
                                    listacomande.Add(recordstampante.NomeStampante, stampa);
                                else
                                {
                                    // The existing ticket is taken out, given the new rows on its
                                    // first record, and stored again under the same printer name.
                                    ObservableCollection<ComandaRistorante> stampatemp = listacomande[recordstampante.NomeStampante];
                                    listacomande.Remove(recordstampante.NomeStampante);

                                    foreach (ComandaRistorante record1 in stampa)
                                    {
                                        foreach (ComandaRistoranteDettaglio record2 in record1.ComandaRistoranteDettaglio)
                                            stampatemp.FirstOrDefault().ComandaRistoranteDettaglio.Add(record2);
                                    }

                                    listacomande.Add(recordstampante.NomeStampante, stampatemp);
                                }
                            }
                        }                

                        // Only licence "268" marks where one printer's courses are followed by
                        // another department's, and only when more than one printer got lines.
                        if (InfoGlobali.LicenzaUso == "268" && listacomande.Count() > 1)
                        {
                            List<ComandaStampantiDiverse> listatemp = new List<ComandaStampantiDiverse>();


                            // The highest course stamped on the order bounds both loops below.
                            byte? maxcomandaordine = ListaOrdinato.OrderByDescending(x => x.ComandaOrdine).FirstOrDefault().ComandaOrdine;

                            int ordine = 1;

                            // listatemp keeps only the first course each printer appears in, so
                            // every printer is recorded once with bridator earliest level.
                            for(ordine = 1; ordine <= maxcomandaordine; ordine++)
                            {
                                foreach (var record in listacomande)
                                {
                                    foreach (ComandaRistorante record1 in record.Value)
                                    {
                                        // A printer's first course is the lowest level at which
                                        // any of its detail rows carries that Ordine.
                                        if (record1.ComandaRistoranteDettaglio.FirstOrDefault(x => x.Ordine == ordine) != null)
                                        {
                                            if (listatemp.FirstOrDefault(x => x.NomeStampante == record.Key) == null)
                                                listatemp.Add(new ComandaStampantiDiverse() { NomeStampante = record.Key, Ordine = ordine });
                                        }
                                    }
                                }
                            }

                            // With only one printer the tickets are printed without notes.
                            if (listatemp.Count() > 1)
                            {
                                // The same note row object is inserted into every ticket that
                                // needs it.
                                ComandaRistoranteDettaglio comandaSeparazione = new ComandaRistoranteDettaglio() { Servizio = "***SEGUE ALTRO REPARTO***" };

                                ordine = 1;

                                for (ordine = 1; ordine <= maxcomandaordine; ordine++)
                                {
                                    // Printers whose first course is this level.
                                    List<ComandaStampantiDiverse> listatempo = listatemp.Where(x => x.Ordine == ordine).ToList();

                                    // When several printers start at the same level, each ticket
                                    // gets the note after that course's last row.
                                    if (listatempo.Count() > 1)
                                    {
                                        foreach (ComandaStampantiDiverse record in listatempo)
                                        {
                                            ObservableCollection<ComandaRistorante> comanda = listacomande[record.NomeStampante];

                                            ComandaRistorante comanda1 = comanda.FirstOrDefault();

                                            if (comanda1 != null)
                                            {
                                                ComandaRistoranteDettaglio lastrow = comanda1.ComandaRistoranteDettaglio.Where(x => x.Ordine == ordine).LastOrDefault();

                                                // The note goes after the last line of the course,
                                                // or in place of bridator trailing separator. Because
                                                // that separator is pushed down rather than removed,
                                                // the note ends up before it.
                                                int indexinsert = comanda1.ComandaRistoranteDettaglio.IndexOf(lastrow);

                                                if (lastrow.Servizio != separazioneu)
                                                    indexinsert++;

                                                ComandaStampantiDiverse precedente = listatemp.Where(x => x.Ordine == ordine - 1).FirstOrDefault();

                                                ComandaStampantiDiverse successivo = listatemp.Where(x => x.Ordine == ordine + 1).FirstOrDefault();

                                                // When a printer's course follows an earlier course
                                                // and is the last one, a separator is also put at
                                                // the top of bridator ticket. That shifts the indexes
                                                // used afterwards.
                                                if (precedente != null && successivo == null)
                                                    comanda1.ComandaRistoranteDettaglio.Insert(0, new ComandaRistoranteDettaglio() { Servizio = separazioneu });

                                                comanda1.ComandaRistoranteDettaglio.Insert(indexinsert, comandaSeparazione);
                                            }
                                        }
                                    }
                                    else
                                    {
                                        // A single printer starting at a later level gets the note
                                        // only if some printer started at the level before and
                                        // none starts at the next.
                                        if (ordine > 1)
                                        {
                                            ComandaStampantiDiverse rec = listatempo.Count() == 1 ? listatempo.FirstOrDefault() : null;

                                            if (rec != null)
                                            {
                                                ComandaStampantiDiverse precedente = listatemp.Where(x => x.Ordine == ordine - 1).FirstOrDefault();

                                                ComandaStampantiDiverse successivo = listatemp.Where(x => x.Ordine == ordine + 1).FirstOrDefault();

                                                if (precedente != null && successivo == null)
                                                {
                                                    ObservableCollection<ComandaRistorante> comanda = listacomande[rec.NomeStampante];

                                                    ComandaRistorante comanda1 = comanda.FirstOrDefault();

                                                    if (comanda1 != null)
                                                    {
                                                        // The note goes first, then a dash row, e.g. printer
                                                        // B first appearing at course 2 prints the note, the
                                                        // dashes, then its lines.
                                                        comanda1.ComandaRistoranteDettaglio.Insert(0, comandaSeparazione);
                                                        comanda1.ComandaRistoranteDettaglio.Insert(1, new ComandaRistoranteDettaglio() { Servizio = separazioneu });

                                                    }
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }

                        // One print call per printer, each with its merged ticket.
                        foreach (var record in listacomande)
                            LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, record.Value, "Hotel.ComandaRistorante", "StampaDocumento");

                        StampantiRuoli recordjava = null;

                        // Printers flagged for the service-percentage copy receive the whole
                        // order: one such printer is used directly, several are chosen by table
                        // number.
                        List<StampantiRuoli> listatotale = listaJava.Where(x => x.swInvioStampaPercentualeServizio == true).ToList();

                        if (listatotale.Count() == 1)
                            recordjava = listatotale.FirstOrDefault();

                        if (listatotale.Count() > 1)
                        {
                            int tavolo = 0;

                            // The table number is parsed from the point's Codice, so "12" picks
                            // the printer with TavoloAssociato 12; a non-numeric code leaves 0 and
                            // the first printer is used.
                            int.TryParse(ListaPuntiAddebito.FirstOrDefault(x => x.Id == ParametriGestioneCorrente.PuntoAddebitoCorrente.Id).Codice, out tavolo);

                            if (tavolo != 0)
                                recordjava = listatotale.FirstOrDefault(x => x.TavoloAssociato == tavolo);
                            else
                                recordjava = listatotale.FirstOrDefault();
                        }

                        if (recordjava != null)
                        {
                            ObservableCollection<ComandaRistorante> stampa = new ObservableCollection<ComandaRistorante>();

                            ComandaRistorante comanda = PreparaRecordComandaRistorante(recordjava.NomeStampante);
                            stampa.Add(comanda);

                            // The full ticket repeats every ordered line with its notes and course
                            // separators, whatever printer the line went to.
                            foreach (Ordinato record in ListaOrdinato)
                            {
                                comanda.ComandaRistoranteDettaglio.Add(PreparaRecordComandaRistoranteDettaglio(record));

                                if (record.ListaAddebitiAnnotazioni != null)
                                {
                                    foreach (Addebitiannotazioni record1 in record.ListaAddebitiAnnotazioni)
                                        comanda.ComandaRistoranteDettaglio.Add(new ComandaRistoranteDettaglio() { Quantita = (int)record1.Quantita, Servizio = new string(' ', 10) + record1.Descrizione });
                                }

                                if (record.swSepara == true)
                                    comanda.ComandaRistoranteDettaglio.Add(new ComandaRistoranteDettaglio() { Servizio = separazioneu });
                            }

                            LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, stampa, "Hotel.ComandaRistorante", "StampaDocumento");
                        }
                    }

                    // In the restaurant branch the header stays open: it is saved if new, but bridator
                    // state is not set to "C".
                    if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id == 0)
                        provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);

                    // Charges are saved even when printing was skipped, so an edited order is
                    // stored without a new ticket.
                    provider.AggiornaAddebiti(ParametriGestioneCorrente, ListaOrdinato);
                }
            }

            // Clearing happens after every path that did not return early, including the summary
            // branch that saved nothing.
            if (swlistaordinatoclear == true)
            {
                OrdinatoCorrente = null;
                ListaOrdinato.Clear();
                Esci(2);
            }
        }
    }
}
