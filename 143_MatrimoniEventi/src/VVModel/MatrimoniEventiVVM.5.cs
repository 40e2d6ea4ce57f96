/*
 * Saves an event's advance payment (acconto) and handles deleting and saving its charges
 * (addebiti), all on the shared state of this view model. AggiornaAcconto checks the amount of
 * AccontoCorrente and fills in a missing document number. It then either links an existing cash
 * document to EventoCorrente or checks the numbering, saves through provider and can print the new
 * document through the customization hooks. Each successful path reloads EventoCorrente.Acconti,
 * replaces the content of TabItemCorrente with a fresh UCMatrimoniAcconti and calls AggiornaSaldi.
 * The charge methods work on AddebitoCorrente, and each Can… method guards the matching action.
 */
using Libreria.GestioneTabelle;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using MatrimoniEventi.DataAccess;
using MatrimoniEventi.Model;
using MatrimoniEventi.Table_ViewModel;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Text;
using System.Windows;
using System.Windows.Controls;

namespace MatrimoniEventi.VVModel
{
    public partial class MatrimoniEventiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Runs the whole save-and-print flow for AccontoCorrente, reading EventoCorrente,
        /// IntestatarioAcconto, StruttureRicettive and DatiGeneraliHotel, and setting
        /// StrutturaCorrente and CassaCorrente on the way. It stops early on a missing amount,
        /// incomplete document data, a "No" answer, an NC with no existing document or a failed
        /// receipt print. In those cases nothing is reloaded.
        /// </summary>
        private void AggiornaAcconto()
        {
            // Quantity written on the single printed line and on the cash detail row; an advance
            // always prints as one unit of its full amount.
            int qp = 1;
            // A zero amount is rejected before any numbering is drawn, so no number is used up for
            // an empty advance.
            if (AccontoCorrente.Importo == 0)
            {
                MessageBox.Show("Manca importo!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                // Numbering differs by type. A non-CP document gets a number only when both its
                // date and number are empty. A CP gets one whenever its number is 0, and it keeps
                // a date the user typed. Example: a CP dated in 2023 with number 0 keeps that date
                // and draws the next 2023 number.
                if (AccontoCorrente.TipoDocumento != "CP")
                {
                    if (AccontoCorrente.DataDocumento.IsNullOrZero() && AccontoCorrente.NumeroDocumento == 0)
                    {
                        // The facility is looked up from the event. A facility that is not in the
                        // list gives null, and reading bridator codes then throws.
                        StrutturaRicettiva ste = StruttureRicettive.FirstOrDefault(x => x.Id == EventoCorrente.IdStruttura);
                        // The date is set before numbering because GetNumerazione takes the year
                        // of DataDocumento.
                        AccontoCorrente.DataDocumento = DateTime.Now;
                        // Draws the next number from the CASSA series for the facility's company
                        // and activity, section 1, and the document type.
                        AccontoCorrente.NumeroDocumento = Libreria.Varie.GetNumerazione("CASSA", ste.CodiceAzienda, ste.CodiceAttivita, AccontoCorrente.DataDocumento.Year, 1, AccontoCorrente.TipoDocumento, true);
                    }
                }
                else
                {
                    if (AccontoCorrente.NumeroDocumento == 0)
                    {
                        StrutturaRicettiva ste = StruttureRicettive.FirstOrDefault(x => x.Id == EventoCorrente.IdStruttura);
                        // For a CP, today's date fills in only when the user left the date empty.
                        if (AccontoCorrente.DataDocumento.IsNullOrZero())
                            AccontoCorrente.DataDocumento = DateTime.Now;
                        AccontoCorrente.NumeroDocumento = Libreria.Varie.GetNumerazione("CASSA", ste.CodiceAzienda, ste.CodiceAttivita, AccontoCorrente.DataDocumento.Year, 1, AccontoCorrente.TipoDocumento, true);
                    }
                }
                // Number and date must be both set or both empty. Example: number 15 with no date,
                // or a date with number 0, shows the message and saves nothing.
                if ((AccontoCorrente.NumeroDocumento != 0 && AccontoCorrente.DataDocumento.IsNullOrZero()) ||
                   (AccontoCorrente.NumeroDocumento == 0 && !AccontoCorrente.DataDocumento.IsNullOrZero()))
                {
                    MessageBox.Show("Dati documento incompleti!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }
                else
                {
                    decimal? totaledocaltro = null;
                    int? referenceid = null;
                    int? docid = null;
                    // Looks for a cash document with the same number, date and type. On a match,
                    // docid is compared with the current event's id, totaledocaltro is the amount
                    // shown to the user and referenceid is passed to AssociaAcconto.
                    if (provider.EsisteDocumento(accontocorrente.NumeroDocumento, AccontoCorrente.DataDocumento, AccontoCorrente.TipoDocumento, out docid, out totaledocaltro, out referenceid))
                    {
                        // A match with no total is shown as 0 € rather than reading an empty
                        // nullable.
                        if (!totaledocaltro.HasValue) totaledocaltro = 0;
                        MessageBoxResult ril = MessageBox.Show("Esiste in cassa un documento con gli stessi parametri di " + totaledocaltro.Value.ToString() + "€. Vuoi associarlo all'acconto corrente?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                        if (ril == MessageBoxResult.No)
                            return;
                        // A second confirmation is asked only when docid has a value that differs
                        // from EventoCorrente.Id. A null docid links without it.
                        if (docid.HasValue && docid != EventoCorrente.Id)
                        {
                            ril = MessageBox.Show("Il documento è associato ad un evento diverso da quello corrente, vuoi associarlo all'evento corrente?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                            if (ril == MessageBoxResult.No)
                                return;
                        }
                        // Linking replaces creating: in this branch no new document is saved,
                        // numbered or printed.
                        provider.AssociaAcconto(referenceid, EventoCorrente.Id);
                        // Reloads the advances and rebuilds the tab view so the grid shows the
                        // linked document, then recomputes the balances.
                        this.EventoCorrente.Acconti = provider.GetConti(this.EventoCorrente.Id);
                        UCMatrimoniAcconti qaz = new UCMatrimoniAcconti(this);
                        this.TabItemCorrente.Content = qaz;
                        AggiornaSaldi();

                    }
                    else
                    {
                        // A credit note (NC) can only be linked to an existing one. With no match
                        // it is refused, since this screen never creates one.
                        if (AccontoCorrente.TipoDocumento == "NC")
                        {
                            MessageBox.Show("In gestione eventi è solo possibile associare all'evento corrente note credito già esistenti");
                            return;
                        }
                        bool cont = true;
                        // StrutturaCorrente is reassigned here from the event's facility and is
                        // read by the numbering check and by ScalaNumerazione below.
                        StrutturaCorrente = StruttureRicettive.FirstOrDefault(x => x.Id == EventoCorrente.IdStruttura);
                        // Checks the entered number against the series for the work date's year.
                        // "D" means the number is already used and always blocks. "S" means the
                        // previous number is missing and blocks only if the user answers No (the
                        // default). Any other result lets the save go on.
                        switch (LibreriaHotelProvider.ControlloNumerazione(StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, 1, AccontoCorrente.TipoDocumento, AccontoCorrente.NumeroDocumento, DatiGeneraliHotel.swNumerazioneNC))
                        {
                            case "D":
                                MessageBox.Show("Errore nella numerazione del documento: " + AccontoCorrente.TipoDocumento + " " + AccontoCorrente.NumeroDocumento + " duplicato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                cont = false;
                                break;
                            case "S":
                                if (MessageBox.Show("Errore nella numerazione del documento: " + AccontoCorrente.TipoDocumento + " " + AccontoCorrente.NumeroDocumento + " manca precedente! Continuo?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No)
                                    cont = false;
                                break;
                        }
                        if (!cont)
                        {
                            // When the check blocks, the rejected number is passed to
                            // ScalaNumerazione for the same CASSA series and section, and the
                            // advance is not saved.
                            Libreria.Varie.ScalaNumerazione("CASSA", StrutturaCorrente.CodiceAzienda, StrutturaCorrente.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, 1, AccontoCorrente.TipoDocumento, AccontoCorrente.NumeroDocumento);
                        }
                        else
                        {
                            // An advance must have a holder. Without one nothing is saved and the
                            // view is not refreshed.
                            if (this.IntestatarioAcconto == null)
                            {
                                MessageBox.Show("Intestatario Acconto assente");
                            }
                            else
                            {
                                bool generadoc = false;
                                // Read before provider.AggiornaAcconto, so the print offer depends
                                // on whether the advance was new (Id 0) when the user pressed
                                // save, not on its state after saving.
                                if (AccontoCorrente.Id == 0)
                                    generadoc = true;
                                provider.AggiornaAcconto(AccontoCorrente, EventoCorrente, IntestatarioAcconto);
                                RispostaRT rt = null;
                                // Printing is offered only for a newly created advance and never
                                // for type FF. Edits to an existing advance save silently.
                                if (generadoc && AccontoCorrente.TipoDocumento != "FF")
                                {
                                    if (MessageBox.Show("Vuoi la stampa del documento?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                                    {
                                        ContiHotel c = new ContiHotel();
                                        // The heading starts from the description of the advance
                                        // type in ListaTipiAcconto. First requires the type to be
                                        // present there.
                                        c.IntestazioneDocumento = ListaTipiAcconto.First(x => x.Codice == AccontoCorrente.TipoDocumento).Descrizione.CapitalizzaStringa();
                                        string risp = string.Empty;
                                        // FormaNumeroDocumento formats the number for the
                                        // facility, section 1, and returns a suffix through risp,
                                        // which is stored in Suffisso. Example heading: "<Type>
                                        // nr. <formatted number> del <short date>".
                                        c.IntestazioneDocumento += " nr. " + LibreriaHotel.VarieHotel.FormaNumeroDocumento(this.EventoCorrente.IdStruttura, AccontoCorrente.NumeroDocumento, 1, ref risp) + " del " + AccontoCorrente.DataDocumento.ToShortDateString();
                                        c.Suffisso = risp;
                                        c.Sezionale = 1;
                                        c.TipoCalcolo = "A";
                                        c.TipoDocumento = AccontoCorrente.TipoDocumento;
                                        c.DataDocumento = AccontoCorrente.DataDocumento;
                                        c.NumeroDocumento = AccontoCorrente.NumeroDocumento;
                                        c.VisibilitaImporti = Visibility.Visible;
                                        // The holder's registry record supplies the three heading
                                        // lines and the tax code and VAT number. Each of the last
                                        // two is printed only when not empty, with its "C.F. " or
                                        // "P.IVA " prefix.
                                        GestioneAnagrafica.Model.Anagrafica Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(IntestatarioAcconto.Id);
                                        c.Intestazione1 = Anagrafica.RagionprineVane;
                                        c.Intestazione2 = Anagrafica.IndirizzoLegaleCompleto;
                                        c.Intestazione3 = GestioneAnagrafica.Varie.DescrizioneComuneCompleta(Anagrafica.CapLegale, Anagrafica.ComuneLegale, Anagrafica.LocalitaLegale);
                                        if (!string.IsNullOrEmpty(Anagrafica.CodiceFiscale))
                                            c.CodiceFiscale = "C.F. " + Anagrafica.CodiceFiscale;
                                        if (!string.IsNullOrEmpty(Anagrafica.PartitaIva))
                                            c.PartitaIVA = "P.IVA " + Anagrafica.PartitaIva;
                                        c.TotaleComplessivo = AccontoCorrente.Importo;
                                        c.TotaleDocumento = AccontoCorrente.Importo;
                                        int k = 0;
                                        // These three collections start empty, so the detail and
                                        // VAT loops below add no rows, and their counts in the
                                        // payment-line arithmetic are 0.
                                        ObservableCollection<Cassadettaglio> cd = new ObservableCollection<Cassadettaglio>();
                                        ObservableCollection<Cassaincassi> ci = new ObservableCollection<Cassaincassi>();
                                        ObservableCollection<Cassaiva> ce = new ObservableCollection<Cassaiva>();
                                        foreach (Cassadettaglio item in cd)
                                        {
                                            k++;
                                            // Detail rows go to the numbered properties
                                            // Descrizione01, Importo01 and so on, with the index
                                            // formatted to two digits.
                                            c.GetType().GetProperty("Descrizione" + k.ToString("00")).SetValue(c, item.Descrizione);
                                            c.GetType().GetProperty("Importo" + k.ToString("00")).SetValue(c, item.Valore);
                                        }
                                        // The payment line is written only when the
                                        // incasso-printing switch is on and the advance's payment
                                        // type is found in ListaTipiIncasso.
                                        if (DatiGeneraliHotel.swContoStampaIncassi.GetValueOrDefault())
                                        {
                                            Tipiincassi ti = this.ListaTipiIncasso.FirstOrDefault(x => x.Id == AccontoCorrente.IdTipoIncasso);
                                            if (ti != null)
                                            {
                                                string riga = string.Empty;
                                                int iii = cd.Count();
                                                // Picks the row for the payment line from the
                                                // printout's row count. Example: ContoNumeroRighe 30
                                                // with no detail and no incasso rows gives 30 - 0 =
                                                // 30. That is not below 0, so it stays 30 - 0, and
                                                // the increment puts the line in Descrizione31.
                                                int nriga = DatiGeneraliHotel.ContoNumeroRighe.GetValueOrDefault() - iii;
                                                if (nriga < ci.Count())
                                                {
                                                    nriga = DatiGeneraliHotel.ContoNumeroRighe.Value;
                                                }
                                                else
                                                {
                                                    nriga = DatiGeneraliHotel.ContoNumeroRighe.Value - ci.Count();
                                                }
                                                nriga++;
                                                riga = "Pagamenti:";
                                                riga = riga.PadRight(11);
                                                if (ti.Descrizione.Length > 25) riga += ti.Descrizione.Substring(0, 25);
                                                else riga += ti.Descrizione;
                                                // Builds a fixed-width line: "Pagamenti:" padded to
                                                // 11, the type description cut to 25 characters,
                                                // padded to 37, then "€" and the amount
                                                // right-aligned in 9. Example: "Pagamenti: Contanti"
                                                // plus spaces, then "€   150.00".
                                                riga = riga.PadRight(37) + "€" + AccontoCorrente.Importo.ToString("#####0.00").PadLeft(9);
                                                c.GetType().GetProperty("Descrizione" + nriga.ToString("00")).SetValue(c, riga);
                                            }
                                        }
                                        decimal impon = 0;
                                        decimal imp = 0;
                                        k = 0;
                                        // VAT summary rows fill Imponibile1..3, Imposta1..3 and
                                        // Aliquota1..3 with a single-digit suffix. Anything after
                                        // the third row is dropped by the break.
                                        foreach (Cassaiva item in ce)
                                        {
                                            k++;
                                            impon += item.Imponibile;
                                            if (item.Imposta.HasValue)
                                                imp += item.Imposta.Value;
                                            c.GetType().GetProperty("Imponibile" + k.ToString("0")).SetValue(c, item.Imponibile);
                                            c.GetType().GetProperty("Imposta" + k.ToString("0")).SetValue(c, item.Imposta);
                                            c.GetType().GetProperty("Aliquota" + k.ToString("0")).SetValue(c, item.CodiceIva);
                                            if (k == 3) break;
                                        }
                                        // The totals are set only when non-zero, so an empty VAT
                                        // summary leaves TotaleImponibile and TotaleImposta at
                                        // their defaults.
                                        if (impon != 0)
                                            c.TotaleImponibile = impon;
                                        if (imp != 0)
                                            c.TotaleImposta = imp;
                                        // The print hooks take a collection, so the single page is
                                        // wrapped in a one-item ObservableCollection and addressed
                                        // below as tco[0].
                                        ObservableCollection<ContiHotel> tco = new ObservableCollection<ContiHotel>();
                                        tco.Add(c);
                                        // CP, ID and DC share one printout with a fixed heading;
                                        // every other type goes to the default branch, which
                                        // either prints a plain document or sends a fiscal receipt
                                        // to the register.
                                        switch (AccontoCorrente.TipoDocumento)
                                        {
                                            case "CP":
                                            case "ID":
                                            case "DC":
                                                // Heading per type: CP "Caparra confirmatoria (art.
                                                // 1385 c.c.)", DC "Deposito cauzionale", ID "Incasso
                                                // deposito". It replaces the heading built above.
                                                string ddd = "Caparra confirmatoria (art. 1385 c.c.)";
                                                if (AccontoCorrente.TipoDocumento == "DC") ddd = "Deposito cauzionale";
                                                if (AccontoCorrente.TipoDocumento == "ID") ddd = "Incasso deposito";
                                                tco[0].IntestazioneDocumento = ddd;
                                                tco[0].DataDocumento = AccontoCorrente.DataDocumento;

                                                // With incasso printing on, the payment method goes
                                                // on row 40 of the page instead of on the padded
                                                // payment line.
                                                if (DatiGeneraliHotel.swContoStampaIncassi.GetValueOrDefault())
                                                {
                                                    Tipiincassi ti = this.ListaTipiIncasso.FirstOrDefault(x => x.Id == AccontoCorrente.IdTipoIncasso);
                                                    if (ti != null) tco[0].Descrizione40 = "Modalità di pagamento: " + ti.Descrizione;
                                                }
                                                // Only a CP under licence code "658" gets the extra
                                                // lines: the event date (31), the holder (32), the
                                                // clients' details (33 and 34) and the advance text
                                                // and amount as the first row.
                                                if ((AccontoCorrente.TipoDocumento == "CP") &&
                                                   (Libreria.InfoGlobali.LicenzaUso == "658"
                                                   ))
                                                {
                                                    tco[0].Descrizione31 = "EVENTO DEL " + EventoCorrente.DataEvento.ToString("dd/MM/yyyy");
                                                    tco[0].Descrizione32 = "CLIENTE " + Anagrafica.RagionprineVane;
                                                    GestioneAnagrafica.Model.Anagrafica anagrafica = null;
                                                    // Each client present on the event gives one line in
                                                    // the form "<name> residente a <town>(<province
                                                    // code>) via <address> CF <tax code> tel <phone>".
                                                    // The town part is left out when the registry record
                                                    // has no legal town or the town is not found.
                                                    if (EventoCorrente.IdCommittente1 != null)
                                                    {
                                                        StringBuilder cdr = new StringBuilder();
                                                        anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(EventoCorrente.IdCommittente1.Value);
                                                        cdr.Append(anagrafica.RagionprineVane);
                                                        cdr.Append(" residente a ");
                                                        if (anagrafica.ComuneLegale != null)
                                                        {
                                                            GestioneAnagrafica.Model.Comuni comunedomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(anagrafica.ComuneLegale);
                                                            if (comunedomicilio != null)
                                                            {
                                                                cdr.Append(comunedomicilio.Descrizione);
                                                                cdr.Append("(");
                                                                GestioneAnagrafica.Model.Province qli = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetProvince().FirstOrDefault(x => x.Id == comunedomicilio.IdProvincia);
                                                                cdr.Append(qli.CodiceAuto);
                                                                cdr.Append(")");
                                                            }
                                                        }
                                                        cdr.Append(" via ");
                                                        cdr.Append(anagrafica.IndirizzoDomicilio);
                                                        cdr.Append(" CF ");
                                                        cdr.Append(anagrafica.CodiceFiscale);
                                                        cdr.Append(" tel ");
                                                        cdr.Append(anagrafica.NumeroTelefono1);
                                                        tco[0].Descrizione33 = cdr.ToString();

                                                    }
                                                    // The second client goes through the same build as
                                                    // the first and fills Descrizione34. Either client
                                                    // line is left blank when that client id is null.
                                                    if (EventoCorrente.IdCommittente2 != null)
                                                    {
                                                        StringBuilder cdr = new StringBuilder();
                                                        anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(EventoCorrente.IdCommittente2.Value);
                                                        cdr.Append(anagrafica.RagionprineVane);
                                                        cdr.Append(" residente a ");
                                                        if (anagrafica.ComuneLegale != null)
                                                        {
                                                            GestioneAnagrafica.Model.Comuni comunedomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(anagrafica.ComuneLegale);
                                                            if (comunedomicilio != null)
                                                            {
                                                                cdr.Append(comunedomicilio.Descrizione);
                                                                cdr.Append("(");
                                                                GestioneAnagrafica.Model.Province qli = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetProvince().FirstOrDefault(x => x.Id == comunedomicilio.IdProvincia);
                                                                cdr.Append(qli.CodiceAuto);
                                                                cdr.Append(")");
                                                            }
                                                        }
                                                        cdr.Append(" via ");
                                                        cdr.Append(anagrafica.IndirizzoDomicilio);
                                                        cdr.Append(" CF ");
                                                        cdr.Append(anagrafica.CodiceFiscale);
                                                        cdr.Append(" tel ");
                                                        cdr.Append(anagrafica.NumeroTelefono1);
                                                        tco[0].Descrizione34 = cdr.ToString();
                                                    }
                                                    tco[0].Descrizione01 = AccontoCorrente.TestoDocumento;
                                                    tco[0].Quantita01 = qp;
                                                    tco[0].Importo01 = AccontoCorrente.Importo;
                                                }
                                                // The CP/ID/DC page is printed through the
                                                // customization hook "StampaDocumentoCP" of
                                                // "Hotel.ContoHotel".
                                                ControlloPersonalizzazioni.RichiamoMetodo(this, tco, "Hotel.ContoHotel", "StampaDocumentoCP");
                                                break;
                                            default:
                                                // Other types hide the printed ruling
                                                // (VisibilitaFincatura) before choosing between a
                                                // plain document and a register receipt.
                                                tco[0].VisibilitaFincatura = Visibility.Collapsed;
                                                string tip = "RF";
                                                // tip is "RF" for every type except RF itself. An RF
                                                // uses the facility's TipoStampaCorrispettivi, and
                                                // when that is empty the document year decides.
                                                // Example: an RF dated 2021 with no setting becomes
                                                // "SC" and goes to the register; one dated 2019
                                                // stays "RF" and prints as a document.
                                                if (AccontoCorrente.TipoDocumento == "RF")
                                                {
                                                    tip = this.StrutturaFiltro.TipoStampaCorrispettivi;
                                                    if (string.IsNullOrEmpty(tip))
                                                    {
                                                        if (AccontoCorrente.DataDocumento.Year >= 2020) tip = "SC";
                                                        else tip = "RF";
                                                    }
                                                }
                                                // "SC" and "CS" both send the advance to the cash
                                                // register as a receipt; any other value prints a
                                                // plain document.
                                                if (tip == "SC" || tip == "CS")
                                                {

                                                    // CassaCorrente is rebuilt from the advance: the
                                                    // same Id, calculation type "A", the current user,
                                                    // section 1, register 1, and the advance amount as
                                                    // both totals.
                                                    this.CassaCorrente = new Cassa();
                                                    this.CassaCorrente.Id = accontocorrente.Id;
                                                    this.CassaCorrente.TipoCalcolo = "A";
                                                    this.CassaCorrente.Utente = Libreria.InfoGlobali.CodiceUtente;
                                                    this.CassaCorrente.DataRegistrazione = DateTime.Now;
                                                    this.CassaCorrente.IdStrutturaRicettiva = EventoCorrente.IdStruttura;
                                                    this.CassaCorrente.Sezionale = 1;
                                                    // The receipt holder is the registry record loaded
                                                    // above, or the event's first client when that
                                                    // record is null.
                                                    if (Anagrafica == null)
                                                        this.CassaCorrente.IdAnagraficaIntestatario = EventoCorrente.IdCommittente1;
                                                    else
                                                        this.CassaCorrente.IdAnagraficaIntestatario = Anagrafica.Id;
                                                    this.CassaCorrente.DataDocumento = AccontoCorrente.DataDocumento;
                                                    this.CassaCorrente.TipoDocumento = AccontoCorrente.TipoDocumento;
                                                    this.CassaCorrente.NumeroDocumento = AccontoCorrente.NumeroDocumento;
                                                    this.CassaCorrente.NumeroCassa = 1;
                                                    this.CassaCorrente.TotaleDocumento = AccontoCorrente.Importo;
                                                    this.CassaCorrente.TotaleComplessivo = AccontoCorrente.Importo;

                                                    // The receipt carries one detail row (quantity qp,
                                                    // value and unit value equal to the amount, text
                                                    // from the advance, hotel-services VAT code) and one
                                                    // incasso row of the advance's payment type.
                                                    this.CassaCorrente.ListaDettaglio = new System.Collections.ObjectModel.ObservableCollection<MatrimoniEventi.Model.Cassadettaglio>();
                                                    MatrimoniEventi.Model.Cassadettaglio cassadettaglio = new MatrimoniEventi.Model.Cassadettaglio();
                                                    cassadettaglio.Valore = AccontoCorrente.Importo;
                                                    cassadettaglio.ValoreUnitario = AccontoCorrente.Importo;
                                                    cassadettaglio.Quantita = qp;
                                                    cassadettaglio.Descrizione = AccontoCorrente.TestoDocumento;
                                                    cassadettaglio.CodiceIva = DatiGeneraliHotel.CodiceIvaServiziAlberghieri;
                                                    this.CassaCorrente.ListaDettaglio.Add(cassadettaglio);

                                                    this.CassaCorrente.ListaIncassi = new System.Collections.ObjectModel.ObservableCollection<MatrimoniEventi.Model.Cassaincassi>();
                                                    MatrimoniEventi.Model.Cassaincassi cassaincasso = new MatrimoniEventi.Model.Cassaincassi();
                                                    cassaincasso.IdTipoIncasso = AccontoCorrente.IdTipoIncasso;
                                                    cassaincasso.Valore = AccontoCorrente.Importo;
                                                    cassaincasso.TipoIncasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == AccontoCorrente.IdTipoIncasso);
                                                    this.CassaCorrente.ListaIncassi.Add(cassaincasso);
                                                    MatrimoniEventi.Model.Cassaiva ca = new MatrimoniEventi.Model.Cassaiva();
                                                    ca.CodiceIva = DatiGeneraliHotel.CodiceIvaServiziAlberghieri;
                                                    // The tax is computed from the amount and the
                                                    // hotel-services VAT code, and the taxable base is
                                                    // the amount minus that tax.
                                                    ca.Imposta = Libreria.Varie.CalcoloImposta(AccontoCorrente.Importo, DatiGeneraliHotel.CodiceIvaServiziAlberghieri, true);
                                                    ca.Imponibile = AccontoCorrente.Importo;
                                                    ca.Imponibile = Libreria.FunzioniNumeriche.SottraiValore(ca.Imponibile, ca.Imposta).Value;
                                                    // The current facility id is set globally from the
                                                    // event before the receipt is sent.
                                                    Libreria.InfoGlobali.IdStrutturaRicettivaCorrente = EventoCorrente.IdStruttura;
                                                    this.CassaCorrente.swPdf = swPdf;
                                                    // The receipt is printed through the
                                                    // "StampaScontrinoRT" hook, which returns the
                                                    // register's answer in rt. A non-empty Risposta
                                                    // calls AbortisciConto and returns at once, so the
                                                    // advance list and balances are not reloaded on that
                                                    // path.
                                                    ControlloPersonalizzazioni.RichiamoMetodo(this, (dynamic)CassaCorrente, "Hotel.ContoHotel", "StampaScontrinoRT", out rt);
                                                    if (!string.IsNullOrEmpty(rt.Risposta))
                                                    {
                                                        AbortisciConto();
                                                        return;
                                                    }
                                                    // After a good print the register data are copied
                                                    // into CassaCorrente, saved through the provider and
                                                    // recorded for "H" under the receipt's id, date and
                                                    // section.
                                                    AcquisisciDatiScontrino(rt);
                                                    provider.AggiornaDatiScontrino(CassaCorrente);
                                                    LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT("H", CassaCorrente.Id, CassaCorrente.DataDocumento, (int)CassaCorrente.Sezionale, rt);
                                                    // The on-screen page is retitled with the fiscal
                                                    // number returned by the register, in the form
                                                    // "Documento commerciale nr.<number> del
                                                    // dd/MM/yyyy".
                                                    tco[0].IntestazioneDocumento = "Documento commerciale nr." + this.CassaCorrente.NumeroFiscale + " del " + cassacorrente.DataDocumento.ToString("dd/MM/yyyy");
                                                    tco[0].Descrizione01 = AccontoCorrente.TestoDocumento;
                                                    tco[0].Quantita01 = qp;
                                                    tco[0].Importo01 = AccontoCorrente.Importo;
                                                }
                                                else
                                                {
                                                    // Types that do not use the register print through
                                                    // the generic "StampaDocumento" hook.
                                                    ControlloPersonalizzazioni.RichiamoMetodo(this, tco, "Hotel.ContoHotel", "StampaDocumento");
                                                }
                                                break;
                                        }
                                    }
                                }
                                // Reached after every completed save, whether it printed or not.
                                // It reloads the advances, rebuilds the tab view and recomputes
                                // the balances.
                                this.EventoCorrente.Acconti = provider.GetConti(this.EventoCorrente.Id);
                                UCMatrimoniAcconti ev = new UCMatrimoniAcconti(this);
                                this.TabItemCorrente.Content = ev;
                                AggiornaSaldi();
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Delete is allowed only for a charge that has been saved (non-zero Id); a new unsaved
        /// charge cannot be deleted.
        /// </summary>
        private bool CanCancellaAddebito()
        {
            return AddebitoCorrente != null && AddebitoCorrente.Id != 0;
        }
        /// <summary>
        /// Deletes the selected charge, reloads the event's charges, clears the selection and
        /// switches editing off. The balances are not recomputed here.
        /// </summary>
        private void CancellaAddebito()
        {
            provider.CancellaAddebito(AddebitoCorrente);
            this.EventoCorrente.Addebiti = provider.GetAddebiti(this.EventoCorrente.Id);
            AddebitoCorrente = null;
            swAbilitaAddebiti = false;
        }

        /// <summary>
        /// Save is allowed for any selected charge, new or existing.
        /// </summary>
        private bool CanAggiornaAddebito()
        {
            return (AddebitoCorrente != null);
        }

        /// <summary>
        /// Saves the selected charge for the current event, clears the selection, switches editing
        /// off and recomputes the balances so the totals take in the change.
        /// </summary>
        private void AggiornaAddebito()
        {
            provider.AggiornaAddebito(AddebitoCorrente, EventoCorrente);
            AddebitoCorrente = null;
            swAbilitaAddebiti = false;
            AggiornaSaldi();
        }
    }
}
