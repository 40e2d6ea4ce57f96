/*
 * Handles commands on an event screen: editing rows of an unsaved cash document, managing the
 * event's notes, and deleting, opening and reprinting deposits. Row commands work on
 * DettaglioCorrente inside CassaCorrente.ListaDettaglio and recompute the document total after
 * each confirmed or removed row. Note and deposit commands save through provider, then reload the
 * event's lists from it so the screen shows stored data. Reprinting builds a single ContiHotel
 * print model from AccontoCorrente and its holder. It then passes that model to a print routine
 * chosen by the deposit's document type.
 */
using Controlli;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using LibreriaHotel.Model;
using MatrimoniEventi.DataAccess;
using MatrimoniEventi.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;

namespace MatrimoniEventi.VVModel
{
    public partial class MatrimoniEventiVVM : ZENRELORModel
    {
        #region COMANDI PER LIGHTINVOICE

        private void AggiornaRigo()
        {
            // A row left with no description, quantity or value counts as abandoned and is removed
            // rather than saved.
            if (string.IsNullOrEmpty(DettaglioCorrente.Descrizione) && DettaglioCorrente.Quantita.IsNullOrZero() && dettagliocorrente.Valore.IsNullOrZero())
                CancellaRigo();

            else
            {
                // A row given only a value gets a quantity of 1, so the unit value copied below
                // equals the row value.
                if (dettagliocorrente.Quantita.IsNullOrZero())
                    dettagliocorrente.Quantita = 1;

                DettaglioCorrente.ValoreUnitario = DettaglioCorrente.Valore;
                // Clearing the current row ends editing. This makes CanNuovoRigo true again, so
                // another row can be added.
                DettaglioCorrente = null;
                swAbilitaAddebiti = false;
            }

            // The total is recomputed from every row's Valore and then reduced by the deposit. For
            // example, rows of 300 and 200 with a deposit of 100 give 400.
            CassaCorrente.TotaleDocumento = CassaCorrente.ListaDettaglio.Sum(x => x.Valore);
            CassaCorrente.TotaleDocumento= CassaCorrente.TotaleDocumento.SottraiValore(CassaCorrente.Acconto);            
        }

        private bool CanAggiornaRigo()
        {
            return DettaglioCorrente != null;
        }

        private void NuovoRigo()
        {
            swAbilitaDettaglio = true;

            DettaglioCorrente = new Cassadettaglio();

            // Only when no existing row carries a department does the new row get the default
            // charge department and the event charge service. Later rows start without them.
            if (CassaCorrente.ListaDettaglio != null && CassaCorrente.ListaDettaglio.FirstOrDefault(x => x.IdReparto.HasValue) == null)
            {
                DettaglioCorrente.IdReparto = provider.GetRepartoAddebito();
                DettaglioCorrente.IdServizi = DatiGeneraliHotel.IdAddebitoEvento;
            }

            CassaCorrente.ListaDettaglio.Add(DettaglioCorrente);
            // The row is added to the list in place, so the change on CassaCorrente is raised by
            // hand.
            OnPropertyChanged("CassaCorrente");
        }

        private bool CanNuovoRigo()
        {
            // Rows can be added only to a saved event and a cash document with Id 0. No other row
            // may be in edit at the time.
            return EventoCorrente != null && EventoCorrente.Id != 0 && CassaCorrente != null && DettaglioCorrente == null && CassaCorrente.Id == 0;
        }


        #endregion

        private bool CanConto()
        {
            // The bill command needs a saved event that has at least one charge.
            return EventoCorrente != null && EventoCorrente.Id != 0 && EventoCorrente.Addebiti != null && EventoCorrente.Addebiti.Count > 0;
        }

        #region ANNOTAZIONI

        private bool CanCancellaAnnotazione()
        {
            // Only a note with an Id can be deleted.
            return AnnotazioneCorrente != null && AnnotazioneCorrente.Id != 0;
        }

        public void CancellaAnnotazione()
        {
            swabilitanota = false;
            provider.CancellaNota(AnnotazioneCorrente.Id);
            // After deleting, the note list is reloaded from the provider so it matches what is
            // stored, and the selection is cleared.
            EventoCorrente.ListaAnnotazioni = provider.GetAnnotazioni(EventoCorrente.Id);
            AnnotazioneCorrente = null;
            swAbilitaNota = false;
        }


        private void NuovaNota()
        {
            // The new note is linked to the current event before the dialog opens. The dialog
            // receives this view model and edits AnnotazioneCorrente through it.
            this.AnnotazioneCorrente = new MatrimoniAnnotazioni();
            swAbilitaNota = true;
            AnnotazioneCorrente.IdEvento = EventoCorrente.Id;
            WPFNota dlg = new WPFNota(this);
            dlg.WindowStartupLocation = WindowStartupLocation.CenterOwner;

            // The note is saved only when the dialog closes with a true result. Cancelling leaves
            // nothing stored.
            if (dlg.ShowDialog() == true)
                provider.AggiornaNota(AnnotazioneCorrente);
        }

        public void AggiornaNota(MatrimoniAnnotazioni nota)
        {
            provider.AggiornaNota(nota);
        }

        private bool CanAggiornaAnnotazione()
        {
            // Saving needs non-empty note text.
            return AnnotazioneCorrente != null && !string.IsNullOrEmpty(AnnotazioneCorrente.Nota);
        }

        private void AggiornaAnnotazione()
        {
            // The note is saved first, then the selection is cleared and the event's notes are
            // reloaded from storage.
            provider.AggiornaNota(AnnotazioneCorrente);
            AnnotazioneCorrente = null;
            swAbilitaNota = false;
            EventoCorrente.ListaAnnotazioni = provider.GetAnnotazioni(EventoCorrente.Id);
            AnnotazioneCorrente = null;
        }

        #endregion

        #region ACCONTI

        private bool CanCancellaAcconto()
        {
            // Only a deposit with an Id can be deleted or reprinted.
            return AccontoCorrente != null && AccontoCorrente.Id != 0;
        }

        private void CancellaAcconto()
        {
            MessageBoxResult daw = MessageBox.Show("Confermi la cancellazione dell'acconto?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            // Answering No leaves the deposit untouched.
            if (daw == MessageBoxResult.No) return;
            provider.CancellaAcconto(AccontoCorrente);
            // After deleting, the deposits are reloaded and a new list control replaces the tab
            // content so the list shows the reloaded data.
            EventoCorrente.Acconti = provider.GetConti(EventoCorrente.Id);
            UCMatrimoniAcconti mscho = new UCMatrimoniAcconti(this);
            TabItemCorrente.Content = mscho;
        }

        private bool CanAggiornaAcconto()
        {
            // For types other than "NC", saving needs a positive amount, a type, a payment type
            // and document text. For "NC" the payment type is not checked, but a document number
            // is required.
            if (AccontoCorrente != null && AccontoCorrente.TipoDocumento != "NC")
                return AccontoCorrente != null && AccontoCorrente.Importo > 0 && !string.IsNullOrEmpty(AccontoCorrente.TipoDocumento) && AccontoCorrente.IdTipoIncasso != 0 && !string.IsNullOrEmpty(AccontoCorrente.TestoDocumento);

            return AccontoCorrente != null && AccontoCorrente.Importo > 0 && AccontoCorrente.NumeroDocumento != 0 && !string.IsNullOrEmpty(AccontoCorrente.TipoDocumento) && !string.IsNullOrEmpty(AccontoCorrente.TestoDocumento);
        }

        private bool CanRistampaAcconto()
        {
            return AccontoCorrente != null && AccontoCorrente.Id != 0;
        }

        internal void ModificaAcconto(MatrimoniAcconti acconto)
        {
            AccontoCorrente = acconto;
            // The tab switches to the deposit management control. The holder is loaded from the
            // deposit's cash document, and the holder list is set to that single entry.
            UCMatrimoniAccontiGestione mscho = new UCMatrimoniAccontiGestione(this);
            TabItemCorrente.Content = mscho;
            IntestatarioAcconto = provider.GetIntestatario(acconto.IdCassa);
            ListaIntestatari = new ObservableCollection<Tabelle>();
            ListaIntestatari.Add(IntestatarioAcconto);

            // Stored print data for this deposit, keyed by "H" and bridator Id, decides whether a PDF
            // was requested and where it was emailed; swPdf stays false when none is found.
            Libreria.Model.datirt dati = LibreriaStampe.RegistratoreCassa.DatiRT.LeggiRT("H", AccontoCorrente.Id);

            // Reset before reading so a deposit without stored print data never keeps the previous
            // deposit's PDF flag.
            swPdf = false;

            if (dati != null)
            {
                if (dati.swStampaPdf == true)
                    swPdf = true;

                EmailPdf = dati.IndirizzoEmail;
            }
        }

        private void RistampaAcconto()
        {
            LibreriaModelStampe.Model.ContiHotel modelloconti = new LibreriaModelStampe.Model.ContiHotel();
            // The heading combines the deposit type description, the number formatted for the
            // event's structure on section 1, and the short date. FormaNumeroDocumento also
            // returns a suffix that is stored separately.
            modelloconti.IntestazioneDocumento = ListaTipiAcconto.First(x => x.Codice == AccontoCorrente.TipoDocumento).Descrizione.CapitalizzaStringa();
            string suffisso = string.Empty;
            modelloconti.IntestazioneDocumento = modelloconti.IntestazioneDocumento + " nr. " + VarieHotel.FormaNumeroDocumento(this.EventoCorrente.IdStruttura, AccontoCorrente.NumeroDocumento, 1, out suffisso) + " del " + AccontoCorrente.DataDocumento.ToShortDateString();
            modelloconti.Suffisso = suffisso;
            modelloconti.Sezionale = 1;
            modelloconti.TipoCalcolo = "A";
            modelloconti.TipoDocumento = AccontoCorrente.TipoDocumento;
            modelloconti.DataDocumento = AccontoCorrente.DataDocumento;
            modelloconti.NumeroDocumento = AccontoCorrente.NumeroDocumento;
            modelloconti.VisibilitaImporti = Visibility.Visible;
            // The holder's full record is read again to print name, address and locality on three
            // heading lines.
            Anagrafica intestatario = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(IntestatarioAcconto.Id);
            modelloconti.Intestazione1 = intestatario.RagionprineVane;
            modelloconti.Intestazione2 = intestatario.IndirizzoLegaleCompleto;
            modelloconti.Intestazione3 = GestioneAnagrafica.Varie.DescrizioneComuneCompleta(intestatario.CapLegale, intestatario.ComuneLegale, intestatario.LocalitaLegale);

            // The fiscal code and VAT number lines are printed only when present, each with bridator
            // own label.
            if (!string.IsNullOrEmpty(intestatario.CodiceFiscale))
                modelloconti.CodiceFiscale = "C.F. " + intestatario.CodiceFiscale;

            if (!string.IsNullOrEmpty(intestatario.PartitaIva))
                modelloconti.PartitaIVA = "P.IVA " + intestatario.PartitaIva;

            modelloconti.TotaleComplessivo = AccontoCorrente.Importo;
            modelloconti.TotaleDocumento = AccontoCorrente.Importo;
            int num = 0;


            // These collections are created empty here. Rows, payments and VAT lines are written
            // into the model by property name from them.
            ObservableCollection<Cassadettaglio> righe = new ObservableCollection<Cassadettaglio>();
            ObservableCollection<Cassaincassi> _incassi = new ObservableCollection<Cassaincassi>();
            ObservableCollection<Cassaiva> _iva = new ObservableCollection<Cassaiva>();


            foreach (Cassadettaglio item in righe)
            {
                num++;
                // Row slots are found by reflection under two-digit names. The first row fills
                // Descrizione01 and Importo01, the second Descrizione02 and Importo02.
                modelloconti.GetType().GetProperty("Descrizione" + num.ToString("00")).SetValue(modelloconti, item.Descrizione);
                modelloconti.GetType().GetProperty("Importo" + num.ToString("00")).SetValue(modelloconti, item.Valore);
            }

            if (DatiGeneraliHotel.swContoStampaIncassi == true)
            {
                Tipiincassi incassocorrente = ListaTipiIncasso.FirstOrDefault(x => x.Id == AccontoCorrente.IdTipoIncasso);

                if (incassocorrente != null)
                {
                    string incasso = string.Empty;
                    int numerorighe = righe.Count();
                    int incassi = _incassi.Count();
                    // The payment line goes right after the space reserved for payments at the end
                    // of the printable rows. For example, with ContoNumeroRighe 40, 5 rows and 2
                    // payments: n is 35, not below 2, so the line number is 40 - 2 + 1 = 39,
                    // written to Descrizione39.
                    int? n = DatiGeneraliHotel.ContoNumeroRighe - numerorighe;

                    if (n < incassi)
                        numerorighe = DatiGeneraliHotel.ContoNumeroRighe.Value;

                    else
                        numerorighe = DatiGeneraliHotel.ContoNumeroRighe.Value - incassi;

                    numerorighe = numerorighe + 1;

                    incasso = "Pagamenti:";
                    // The label is padded to 11 characters, and the payment description is cut to
                    // 25. Padding to 37 then aligns the euro sign. The amount is right-aligned in
                    // 9 characters, so 150.5 prints as "   150.50".
                    incasso = incasso.PadRight(11);

                    if (incassocorrente.Descrizione.Length > 25)
                        incasso += incassocorrente.Descrizione.Substring(0, 25);

                    else
                        incasso += incassocorrente.Descrizione;

                    incasso = incasso.PadRight(37) + "€" + AccontoCorrente.Importo.ToString("#####0.00").PadLeft(9);
                    modelloconti.GetType().GetProperty("Descrizione" + numerorighe.ToString("00")).SetValue(modelloconti, incasso);
                }
            }

            decimal? totaleimponibile = 0;
            decimal? totaleimposta = 0;
            num = 0;

            foreach (Cassaiva item in _iva)
            {
                num++;
                totaleimponibile += item.Imponibile;

                // A line with no tax amount still adds its taxable amount and fills its slot. It
                // only adds nothing to the tax total.
                if (item.Imposta != null)
                    totaleimposta += item.Imposta.Value;

                // VAT slots use one-digit names (Imponibile1, Imposta1, Aliquota1), and the loop
                // stops after the third. At most three VAT lines are printed.
                modelloconti.GetType().GetProperty("Imponibile" + num.ToString("0")).SetValue(modelloconti, item.Imponibile);
                modelloconti.GetType().GetProperty("Imposta" + num.ToString("0")).SetValue(modelloconti, item.Imposta);
                modelloconti.GetType().GetProperty("Aliquota" + num.ToString("0")).SetValue(modelloconti, item.CodiceIva);

                if (num == 3)
                    break;
            }

            // Totals left at zero are not written, so the model keeps bridator own default rather than
            // showing 0.
            if (totaleimponibile != 0)
                modelloconti.TotaleImponibile = totaleimponibile;

            if (totaleimposta != 0)
                modelloconti.TotaleImposta = totaleimposta;

            ObservableCollection<LibreriaModelStampe.Model.ContiHotel> paramstampa = new ObservableCollection<LibreriaModelStampe.Model.ContiHotel>();
            paramstampa.Add(modelloconti);
            string intestazione;


            // The type decides the print path. "CP", "ID" and "DC" get a fixed heading and the
            // "StampaDocumentoCP" routine. "DE" and "DP" print nothing. Any other type is printed
            // as a numbered document.
            switch (AccontoCorrente.TipoDocumento)
            {
                case "CP":
                case "ID":
                case "DC":
                    // The fixed heading replaces the numbered one built above. "CP" keeps the
                    // first text, and "DC" and "ID" override it below.
                    intestazione = "Caparra confirmatoria (art. 1385 c.c.)";

                    if (AccontoCorrente.TipoDocumento == "DC")
                        intestazione = "Deposito cauzionale";

                    if (AccontoCorrente.TipoDocumento == "ID")
                        intestazione = "Incasso deposito";

                    paramstampa[0].IntestazioneDocumento = intestazione;
                    paramstampa[0].DataDocumento = AccontoCorrente.DataDocumento;
                    if (DatiGeneraliHotel.swContoStampaIncassi == true)
                    {
                        Tipiincassi incassocorrente = ListaTipiIncasso.FirstOrDefault(x => x.Id == AccontoCorrente.IdTipoIncasso);

                        if (incassocorrente != null)
                            paramstampa[0].Descrizione40 = "Modalità di pagamento: " + incassocorrente.Descrizione;
                    }

                    if (AccontoCorrente.TipoDocumento == "CP" && InfoGlobali.LicenzaUso == "658")
                    {
                        paramstampa[0].Descrizione31 = "EVENTO DEL " + this.EventoCorrente.DataEvento.ToString("dd/MM/yyyy");
                        paramstampa[0].Descrizione32 = "CLIENTE " + intestatario.RagionprineVane;
                        Anagrafica anagrafica = null;

                        if (this.EventoCorrente.IdCommittente1 != null)
                        {
                            // Each client line reads as name, " residente a ", town with
                            // provincial code in brackets, then " via ", address, " CF ", fiscal
                            // code and " tel ", phone. Town and province are left out when the
                            // client has no legal town or the town is not found.
                            StringBuilder builder = new StringBuilder();
                            anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(this.EventoCorrente.IdCommittente1.Value);
                            builder.Append(anagrafica.RagionprineVane);
                            builder.Append(" residente a ");

                            if (anagrafica.ComuneLegale != null)
                            {
                                Comuni comunedomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(anagrafica.ComuneLegale);

                                if (comunedomicilio != null)
                                {
                                    builder.Append(comunedomicilio.Descrizione);
                                    builder.Append("(");
                                    Province provdomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetProvince().FirstOrDefault(x => x.Id == comunedomicilio.IdProvincia);
                                    builder.Append(provdomicilio.CodiceAuto);
                                    builder.Append(")");
                                }
                            }
                            builder.Append(" via ");
                            builder.Append(anagrafica.IndirizzoDomicilio);
                            builder.Append(" CF ");
                            builder.Append(anagrafica.CodiceFiscale);
                            builder.Append(" tel ");
                            builder.Append(anagrafica.NumeroTelefono1);
                            paramstampa[0].Descrizione33 = builder.ToString();
                        }

                        if (this.EventoCorrente.IdCommittente2 != null)
                        {
                            StringBuilder builder = new StringBuilder();
                            anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(this.EventoCorrente.IdCommittente2.Value);
                            builder.Append(anagrafica.RagionprineVane);
                            builder.Append(" residente a ");

                            if (anagrafica.ComuneLegale != null)
                            {
                                Comuni comunedomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(anagrafica.ComuneLegale);

                                if (comunedomicilio != null)
                                {
                                    builder.Append(comunedomicilio.Descrizione);
                                    builder.Append("(");
                                    Province provdomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetProvince().FirstOrDefault(x => x.Id == comunedomicilio.IdProvincia);
                                    builder.Append(provdomicilio.CodiceAuto);
                                    builder.Append(")");
                                }
                            }
                            builder.Append(" via ");
                            builder.Append(anagrafica.IndirizzoDomicilio);
                            builder.Append(" CF ");
                            builder.Append(anagrafica.CodiceFiscale);
                            builder.Append(" tel ");
                            builder.Append(anagrafica.NumeroTelefono1);
                            paramstampa[0].Descrizione34 = builder.ToString();
                        }

                        // In this block row 01 is filled directly with the deposit text, quantity
                        // 1 and the full amount.
                        paramstampa[0].Descrizione01 = AccontoCorrente.TestoDocumento;
                        paramstampa[0].Quantita01 = 1;
                        paramstampa[0].Importo01 = AccontoCorrente.Importo;
                    }

                    // The one-item list is handed to the print routine named by class and method,
                    // together with this view model.
                    LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo( this, paramstampa, "Hotel.ContoHotel","StampaDocumentoCP");


                    break;


                case "DE":
                case "DP":
                    // These types return without printing anything.
                    return;

                default:
                    // The heading is rebuilt from the type description without the capitalising
                    // step used above. The number fields and totals are then set again from the
                    // deposit before printing with "StampaDocumento".
                    paramstampa[0].IntestazioneDocumento = ListaTipiAcconto.First(x => x.Codice == AccontoCorrente.TipoDocumento).Descrizione + " nr. " + VarieHotel.FormaNumeroDocumento(this.EventoCorrente.IdStruttura, AccontoCorrente.NumeroDocumento, 1, out suffisso) + " del " + AccontoCorrente.DataDocumento.ToShortDateString();
                    paramstampa[0].Suffisso = suffisso;
                    paramstampa[0].Sezionale = 1;
                    paramstampa[0].TipoCalcolo = "A";
                    paramstampa[0].TipoDocumento = AccontoCorrente.TipoDocumento;
                    paramstampa[0].DataDocumento = AccontoCorrente.DataDocumento;
                    paramstampa[0].NumeroDocumento = AccontoCorrente.NumeroDocumento;
                    paramstampa[0].VisibilitaImporti = Visibility.Visible;
                    paramstampa[0].TotaleComplessivo = AccontoCorrente.Importo;
                    paramstampa[0].TotaleDocumento = AccontoCorrente.Importo;

                    if (DatiGeneraliHotel.swContoStampaIncassi == true)
                    {
                        Tipiincassi incassocorrente = ListaTipiIncasso.FirstOrDefault(x => x.Id == AccontoCorrente.IdTipoIncasso);

                        if (incassocorrente != null)
                            paramstampa[0].Descrizione40 = "Modalità di pagamento: " + incassocorrente.Descrizione;
                    }

                    LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, paramstampa, "Hotel.ContoHotel", "StampaDocumento");
                    break;
            }
        }

        #endregion
    }
}
