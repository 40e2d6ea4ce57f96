/*
 * Builds a booking's pre-bill from a cash record and expands booking charges into per-guest charge
 * lists. StampaPreconto fills one or more ContiHotel pages, each headed by IntestaDocumento,
 * writing formatted rows into numbered DescrizioneNN/ImportoNN properties by reflection. It then
 * hands the pages to ControlloPersonalizzazioni.RichiamoMetodo, either for a PDF file or for
 * direct printing. EffettuaEntrataOspiti creates one component per guest in ListaComponentiCalcolo
 * and calls AggiornaAddebitoPeriodico for each guest and charge date; that method picks the
 * receiving guest, applies discounts through CalcolaSconti and may merge per-person charges.
 * EffettuaForfait adds dated charges to the first component without any per-guest split.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using Libreria;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Linq.Expressions;
using System.Windows;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Reads the cash record's detail lines and the booking in ItemCorrente; totals and the
        /// optional deposit block go only on the last page built.
        /// </summary>
        internal void StampaPreconto(Cassa cassacorrente)
        {
            ObservableCollection<ContiHotel> allconti = new ObservableCollection<ContiHotel>();
            ContiHotel conto = new ContiHotel();
            conto.swFinestra = true;
            IntestaDocumento(conto, cassacorrente);
            int riga = 0;
            // Row 01 of the first page holds the heading, so the first detail lands on row 02,
            // while on later pages details start at row 01.
            conto.Descrizione01 = conto.IntestazioneDocumento;
            riga++;
            decimal quant, val;
            string descrizione;
            Servizi servizio;
            foreach (var dettaglio in cassacorrente.ListaDettaglio)
            {
                // After 27 rows a new page starts with bridator own customer header; later pages do not
                // repeat the heading row.
                if (riga == 27)
                {
                    allconti.Add(conto);
                    conto = new ContiHotel();
                    IntestaDocumento(conto, cassacorrente);
                    riga = 0;
                }
                riga++;
                quant = 0;
                // A missing quantity or unit value counts as zero for formatting only.
                if (dettaglio.Quantita != null) quant = dettaglio.Quantita.Value;
                val = 0;
                if (dettaglio.ValoreUnitario != null) val = dettaglio.ValoreUnitario.Value;
                descrizione = string.Empty;
                // The service is looked up only to read its per-person flag.
                servizio = ListaServizi.FirstOrDefault(x => x.Id == dettaglio.IdServizi);
                // Both branches build a 40-character block, so the value column lines up:
                // per-person rows give 30 + 7 + "x" + 2, e.g. quantity 3 for 2 guests gives "
                // 3x2 "; other rows give 30 + 10. PadRight does not truncate, so a description
                // longer than 30 characters pushes the columns right.
                if (servizio != null
                    && servizio.htlswAddebitoPersona == true
                    && !dettaglio.NumeroOspiti.IsNullOrZero())
                    descrizione = descrizione + dettaglio.Descrizione.PadRight(30)
                                        + quant.ToString("###0").PadLeft(7) + "x" + dettaglio.NumeroOspiti.ToString().PadRight(2);
                else
                    descrizione = descrizione +
                                dettaglio.Descrizione.PadRight(30)
                                + (quant == 0 ? " ".PadLeft(10) : quant.ToString("###0.00").Replace('.', ',').PadLeft(10));
                // Adds a 12-wide value column, blank when both quantity and value are zero; e.g.
                // 45.5 becomes "45,50" right-aligned. The Replace forces a comma whatever the
                // current culture's separator.
                descrizione += quant == 0 && val == 0 ? " ".PadLeft(12) : val.ToString("#####0.00").Replace('.', ',').PadLeft(12);
                // Row n sets the property named "Descrizione" plus n as two digits, e.g. riga 5
                // gives Descrizione05; ContiHotel must expose every such name reached, since
                // GetProperty returns null for an unknown name.
                conto.GetType().GetProperty("Descrizione" + riga.ToString("00")).SetValue(conto, descrizione, null);
                // The amount column gets the detail's raw Valore, not the formatted text.
                conto.GetType().GetProperty("Importo" + riga.ToString("00")).SetValue(conto, dettaglio.Valore, null);
            }

            // These totals are set on the last page only, because conto now refers to the final
            // page.
            conto.TotaleComplessivo = cassacorrente.TotaleComplessivo;
            conto.Acconto = cassacorrente.Acconto;
            conto.Sconto = cassacorrente.Sconto;
            // A zero discount is stored as null rather than 0.
            if (conto.Sconto == 0) conto.Sconto = null;
            conto.CaparraDeposito = cassacorrente.CaparraDeposito;
            conto.TassaSoggiorno = cassacorrente.TassaSoggiorno;
            conto.ImportoBonus = cassacorrente.ImportoBonus;
            conto.TotaleDocumento = FunzioniNumeriche.SottraiValore(cassacorrente.TotaleComplessivo, cassacorrente.Acconto);
            conto.TotaleDocumento = FunzioniNumeriche.SottraiValore(cassacorrente.TotaleDocumento, cassacorrente.CaparraDeposito);
            conto.TotaleDocumento = FunzioniNumeriche.SottraiValore(cassacorrente.TotaleDocumento, cassacorrente.Sconto);
            conto.TotaleDocumento = FunzioniNumeriche.SottraiValore(cassacorrente.TotaleDocumento, cassacorrente.ImportoBonus);
            // The amount to collect is taken from the cash record's own TotaleDocumento.
            conto.TotaleDaIncassare = cassacorrente.TotaleDocumento;
            conto.NumeroGratuita = cassacorrente.NumeroGratuita;
            conto.Note1 = cassacorrente.Note;
            // The deposit block follows the last detail on the last page and is not checked
            // against the 27-row break.
            if (!ItemCorrente.PercentualeAcconto.IsNullOrZero())
            {
                // Together with the increment before each write, this leaves two blank rows: a
                // last detail on row 10 puts the four deposit lines on rows 13 to 16.
                riga += 2;
                // The deposit is the percentage of the overall total, rounded to two decimals;
                // e.g. 850 at 30% gives 255.00. TotaleComplessivo must have a value here.
                decimal importoacconto = FunzioniNumeriche.Arrotonda(cassacorrente.TotaleComplessivo.Value * ItemCorrente.PercentualeAcconto.Value / 100, 2);
                string intestazione = string.Empty;
                string banca = string.Empty;
                string iban = string.Empty;
                // Fills the account holder, bank and IBAN for the booking's structure through the
                // ref parameters.
                provider.PrendiDatiAzienda(ItemCorrente.IdStrutturaRicettiva.Value, ref intestazione, ref banca, ref iban);
                riga++;
                string stringa = "Importo per la conferma di euro " + importoacconto.ToString("####0.00").Trim() + " pari al " +
                        ItemCorrente.PercentualeAcconto.ToString() + "% del totale.";
                conto.GetType().GetProperty("Descrizione" + riga.ToString("00")).SetValue(conto, stringa, null);
                riga++;
                stringa = "Intestazione: " + intestazione;
                conto.GetType().GetProperty("Descrizione" + riga.ToString("00")).SetValue(conto, stringa, null);
                riga++;
                stringa = "Banca: " + banca;
                conto.GetType().GetProperty("Descrizione" + riga.ToString("00")).SetValue(conto, stringa, null);
                riga++;
                stringa = "IBAN: " + iban;
                conto.GetType().GetProperty("Descrizione" + riga.ToString("00")).SetValue(conto, stringa, null);
            }

            allconti.Add(conto);

            // Pages started inside the loop are new objects, so this makes sure the first page
            // carries the flag even when there are several.
            allconti[0].swFinestra = true;

            // A room code is shown only when the booking has exactly one detail, one room in total
            // and a room on that detail; it goes on the last page.
            if (ItemCorrente.ListaDettaglio.Count() == 1 && ItemCorrente.TotaleCamere == 1 && ItemCorrente.ListaDettaglio[0].ListaCamere.Count() != 0)
                conto.Camera = ItemCorrente.ListaDettaglio[0].ListaCamere[0].CodiceRisorsa;

            if (swStampaPDF)
            {
                // The file sits in the Allegati folder of the shared server folder and is named
                // after the booking number, e.g. booking 123 gives "Preconto123.PDF".
                var fileDest = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Allegati\\Preconto" +
                                        ItemCorrente.Progressivo.ToString() + ".PDF";
                // The pages, the target type name and the method name go to the customization
                // hook, which performs the output.
                ControlloPersonalizzazioni.RichiamoMetodo(this, allconti, "Hotel.ContoHotel", "StampaDocumentoCommercialePDF", fileDest);
            }
            else
            {
                ControlloPersonalizzazioni.RichiamoMetodo(this, allconti, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
            }
        }

        /// <summary>
        /// Fills one page's header; who is billed depends first on the cassa's customer, then on
        /// the Addebito code "A", then on the booking's Clifor and bridator customer type.
        /// </summary>
        private void IntestaDocumento(ContiHotel conto, Cassa cassacorrente)
        {
            // The heading carries the booking number and today's date in the current culture's
            // short format.
            conto.IntestazioneDocumento = "Pre-conto prenotazione nr. " + ItemCorrente.Progressivo.ToString() + " del " + DateTime.Today.ToShortDateString();
            // For one specific licence code and booking number, the booking description is
            // appended to the heading.
            if (InfoGlobali.LicenzaUso == "137" && ItemCorrente.Progressivo == 63217)
                conto.IntestazioneDocumento += " " + ItemCorrente.Descrizione;
            conto.VisibilitaFincatura = Visibility.Visible;
            conto.VisibilitaImporti = Visibility.Visible;
            GestioneAnagrafica.Model.Anagrafica anagrafica = null;
            if (cassacorrente.IdCliente != null)
            {
                // The cash record's customer must be present in listaclifor, because its
                // IdAnagrafica is read without a null check.
                Clifor cliforcassa = listaclifor.FirstOrDefault(x => x.Id == cassacorrente.IdCliente);
                anagrafica = GestioneAnagraficaProvider.GetAnagrafica(cliforcassa.IdAnagrafica);
            }
            else
            {
                // With Addebito "A" only the booking's Clifor registry is used; if it is missing,
                // anagrafica stays null and the description fallback below applies.
                if (cassacorrente.Addebito == "A")
                {
                    if (ItemCorrente.AnagraficaClifor != null) anagrafica = ItemCorrente.AnagraficaClifor;
                }
                else
                {
                    // ItemCorrente.Clifor is read only when AnagraficaClifor is set; a Clifor with
                    // customer type 12971 sends the header to the guest customer's registry
                    // instead.
                    if (ItemCorrente.AnagraficaClifor != null && ItemCorrente.Clifor.htlTipoCliente != 12971)
                        anagrafica = ItemCorrente.AnagraficaClifor;
                    else
                        anagrafica = ItemCorrente.AnagraficaCliente;
                }
            }
            if (anagrafica != null)
            {
                conto.Intestazione1 = anagrafica.RagionprineVane;
                conto.Intestazione2 = anagrafica.IndirizzoLegaleCompleto;
                conto.Intestazione3 = GestioneAnagrafica.Varie.DescrizioneComuneCompleta(anagrafica.CapLegale, anagrafica.ComuneLegale, anagrafica.LocalitaLegale);
                // Tax code and VAT labels are set only when the registry has a value, so empty
                // fields keep no label.
                if (!string.IsNullOrEmpty(anagrafica.CodiceFiscale)) conto.CodiceFiscale = "C.F. " + anagrafica.CodiceFiscale;
                if (!string.IsNullOrEmpty(anagrafica.PartitaIva)) conto.PartitaIVA = "P.IVA " + anagrafica.PartitaIva;
                // For the listed licence codes, a header billed with Addebito "A" shows the guest
                // customer's name on the fourth line.
                if (cassacorrente.Addebito == "A" && (InfoGlobali.LicenzaUso == "733" || InfoGlobali.LicenzaUso == "163" || InfoGlobali.LicenzaUso == "698")&&
                    ItemCorrente.AnagraficaCliente != null) conto.Intestazione4 = ItemCorrente.AnagraficaCliente.RagionprineVane;
                // This runs after the previous check, so for licence "160" the booking description
                // wins on the fourth line.
                if (InfoGlobali.LicenzaUso == "160") conto.Intestazione4 = ItemCorrente.Descrizione;
            }
            else
            {
                // With no registry found, the booking description becomes the only header line.
                conto.Intestazione1 = ItemCorrente.Descrizione;
            }
            conto.DataArrivo = ItemCorrente.DataInizio;
            conto.DataPartenza = ItemCorrente.DataFine;
            // The total guest count is narrowed to short for the page.
            conto.NumeroOspiti = (short)ItemCorrente.TotaleOspiti;
        }

        public void EffettuaEntrataOspiti(Prenotazionidettaglio itemd, int numeroospiti, DateTime? datamin, DateTime? datamax)
        {
            // Passes false, so per-person charges of equal price are merged per component.
            EffettuaEntrataOspiti(itemd, numeroospiti, datamin, datamax, false);
        }

        public void EffettuaEntrataOspiti(Prenotazionidettaglio itemd, int numeroospiti, DateTime? datamin, DateTime? datamax, bool swnonraggruppato)
        {
            // Discount rounding follows the booking's Clifor flag and stays off when there is no
            // Clifor.
            bool swarrotondasconto = false;
            if (ItemCorrente.Clifor != null)
                if (ItemCorrente.Clifor.htlswArrotondaSconto == true) swarrotondasconto = true;

            // Builds one component per guest and gives it bridator own charges; guest number l is
            // passed on so that charges tied to one guest number land only on that guest.
            for (int l = 1; l <= numeroospiti; l++)
            {
                // Each call appends new components; ListaComponentiCalcolo is not cleared here, so
                // repeated calls add to earlier results.
                Prenotazionicomponenti cc = new Prenotazionicomponenti();
                cc.IdPrenotazioniDettaglio = itemd.Id;
                cc.DataArrivo = itemd.DataArrivo;
                cc.DataPartenza = itemd.DataPartenza;
                cc.ListaAddebiti = new ObservableCollection<Addebiti>();
                cc.CodiceHashDettaglio = itemd.CodiceHash;
                ListaComponentiCalcolo.Add(cc);
                foreach (var pad in itemd.ListaAddebiti)
                {
                    bool swinserisci = true;
                    // A charge is skipped when its period ends before datamin or starts after
                    // datamax; a null bound leaves that side open.
                    if (datamin != null && pad.DataFine != null && pad.DataFine < datamin) swinserisci = false;
                    if (datamax != null && pad.DataInizio > datamax) swinserisci = false;
                    if (swinserisci)
                    {
                        // Clips the charge period to the window; an open-ended charge runs to the
                        // day before departure, e.g. arrival on the 10th and departure on the 14th
                        // give a last date of the 13th.
                        DateTime datamintarif = pad.DataInizio;
                        if (datamin != null && datamintarif < datamin) datamintarif = datamin.Value;
                        DateTime datamaxtarif = pad.DataFine ?? itemd.DataPartenza.AddDays(-1);
                        if (datamax != null && datamaxtarif > datamax) datamaxtarif = datamax.Value;
                        int periodicitacalc = 1;
                        // With no periodicity the charge happens once, on its start date; if
                        // datamin moved the start past that date, e.g. start on the 10th and
                        // datamin on the 12th, the loop runs zero times.
                        if (pad.Periodicita != null && pad.Periodicita != 0)
                            periodicitacalc = pad.Periodicita.Value;
                        else
                            datamaxtarif = pad.DataInizio;
                        // Steps by the periodicity in days, e.g. every 2 days from the 10th to the
                        // 15th gives the 10th, 12th and 14th.
                        for (DateTime data = datamintarif; data <= datamaxtarif; data = data.AddDays(periodicitacalc))
                        {
                            AggiornaAddebitoPeriodico(itemd, pad, l, data, numeroospiti, swarrotondasconto, swnonraggruppato, cc);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Decides from TipoAddebito whether this guest gets the charge on this date, then builds
        /// the charge, applies discounts and adds it to the guest's component, merging it where
        /// allowed.
        /// </summary>
        internal void AggiornaAddebitoPeriodico(Prenotazionidettaglio itemd, Prenotazioniaddebiti pad, int ospite, DateTime dataaddebito, int numeroospiti, bool swarrotondasconto, bool swnonraggruppato, Prenotazionicomponenti itemc)
        {
            bool swaggiorna = false;
            switch (pad.TipoAddebito)
            {
                // "P" charges go to every guest unless a service-type "A" charge on the same start
                // date is tied to this guest's number, in which case that guest-specific charge
                // takes its place.
                case "P":
                    swaggiorna = true;
                    if (pad.Servizio.htlTipoServizio == "A" &&
                        itemd.ListaAddebiti.FirstOrDefault(a => a.Servizio.htlTipoServizio == "A" &&
                            a.DataInizio == pad.DataInizio && a.TipoAddebito == ospite.ToString("0")) != null)
                        swaggiorna = false;
                    break;
                // "C" charges go to the first guest only, so they count once per detail.
                case "C":
                    if (ospite == 1) swaggiorna = true;
                    break;
                case "1":
                case "2":
                case "3":
                case "4":
                case "5":
                case "6":
                case "7":
                case "8":
                case "9":
                    // Guest numbers are compared as text, so guest 10 or higher gives "10" and
                    // never matches a single-digit code.
                    if (ospite.ToString("0") == pad.TipoAddebito) swaggiorna = true;
                    break;
                // "F" and any unlisted code create nothing here.
                case "F":
                    break;
            }
            if (swaggiorna)
            {
                Addebiti addebito = new Addebiti();
                addebito.IdPrenotazioniAddebiti = pad.Id;

                addebito.IdServizi = pad.IdServizio;
                addebito.Servizio = ListaServizi.FirstOrDefault(x => x.Id == pad.IdServizio);

                addebito.IdReparto = pad.IdReparto;
                addebito.Reparto = ListaRepartiCompleta.FirstOrDefault(x => x.Id == pad.IdReparto);

                addebito.DataAddebito = dataaddebito;
                addebito.DataErogazione = dataaddebito;
                // The registration time is the moment of calculation, while the charge and service
                // dates are the stepped date.
                addebito.DataOraRegistrazione = DateTime.Now;
                addebito.Utente = InfoGlobali.CodiceUtente;
                addebito.Quantita = pad.Quantita;
                addebito.Valore = pad.Valore;
                addebito.Addebito = pad.Addebito;
                addebito.IdClifor = pad.IdClifor;
                addebito.swOmaggio = pad.swOmaggio;
                // A complimentary charge gets value zero, so CalcolaSconti leaves it without
                // discounts.
                if (addebito.swOmaggio == true)
                    addebito.Valore = (decimal)0;
                CalcolaSconti(itemd.ListaSconti, ospite, addebito, swarrotondasconto);
                // The charge records the detail's total guest count passed in, not the number of
                // this guest.
                addebito.NumeroOspiti += numeroospiti;
                // A charge here must match a service in ListaServizi, because Servizio is read
                // without a null check.
                if (addebito.Servizio.htlTipoServizio == "A" && addebito.Servizio.htlswAddebitoPersona == true && !swnonraggruppato)
                {//Raggruppa addebiti persona
                    // The match uses the net value, so per-person charges of equal price after
                    // discount collapse into one row: three nights at 50 with quantity 1 become
                    // one row of quantity 3, dated on the first night.
                    Addebiti addebitoesistente = itemc.ListaAddebiti.FirstOrDefault(x => x.IdServizi == addebito.IdServizi &&
                                                                                            x.IdReparto == addebito.IdReparto &&
                                                                                            x.Addebito == addebito.Addebito &&
                                                                                            (x.Valore - x.Sconto) == (addebito.Valore - addebito.Sconto));
                    if (addebitoesistente == null)
                        itemc.ListaAddebiti.Add(addebito);
                    else
                    {
                        addebitoesistente.Quantita += addebito.Quantita;
                        addebitoesistente.NumeroOspiti += addebito.NumeroOspiti;
                    }
                }
                else
                    itemc.ListaAddebiti.Add(addebito);
            }

        }

        /// <summary>
        /// Uses the same window and date stepping as EffettuaEntrataOspiti but without a guest
        /// split, discounts, complimentary flag or IdClifor; every occurrence goes to the first
        /// component.
        /// </summary>
        public void EffettuaForfait(Prenotazionidettaglio itemd, Prenotazioniaddebiti pad, DateTime? datamin, DateTime? datamax)
        {
            bool swinserisci = true;
            if (datamin != null && pad.DataFine != null && pad.DataFine < datamin) swinserisci = false;
            if (datamax != null && pad.DataInizio > datamax) swinserisci = false;
            if (swinserisci)
            {
                DateTime datamintarif = pad.DataInizio;
                if (datamin != null && datamintarif < datamin) datamintarif = datamin.Value;
                DateTime datamaxtarif = pad.DataFine ?? itemd.DataPartenza.AddDays(-1);
                if (datamax != null && datamaxtarif > datamax) datamaxtarif = datamax.Value;
                int periodicitacalc = 1;
                if (pad.Periodicita != null && pad.Periodicita != 0) periodicitacalc = pad.Periodicita.Value;
                else datamaxtarif = pad.DataInizio;
                for (DateTime data = datamintarif; data <= datamaxtarif; data = data.AddDays(periodicitacalc))
                {
                    Addebiti addebito = new Addebiti();
                    addebito.IdPrenotazioniAddebiti = pad.Id;
                    addebito.IdServizi = pad.IdServizio;
                    addebito.Servizio = ListaServizi.FirstOrDefault(x => x.Id == pad.IdServizio);
                    addebito.IdReparto = pad.IdReparto;
                    addebito.Reparto = ListaRepartiCompleta.FirstOrDefault(x => x.Id == pad.IdReparto);
                    addebito.DataAddebito = data;
                    addebito.DataErogazione = data;
                    addebito.DataOraRegistrazione = DateTime.Now;
                    addebito.Utente = InfoGlobali.CodiceUtente;
                    addebito.Quantita = pad.Quantita;
                    addebito.Valore = pad.Valore;
                    addebito.Addebito = pad.Addebito;
                    // Creates an empty component when none exists, so forfait charges always have
                    // a place to go.
                    if (ListaComponentiCalcolo.Count() == 0) ListaComponentiCalcolo.Add(new Prenotazionicomponenti() { ListaAddebiti = new ObservableCollection<Addebiti>() });
                    Prenotazionicomponenti cc = ListaComponentiCalcolo.First();
                    cc.ListaAddebiti.Add(addebito);
                }
            }
        }

        private void CalcolaSconti(ObservableCollection<Prenotazionisconti> listasconti, int ospite, Addebiti addebito, bool swarrotondasconto)
        {
            // The ids of the first departments with TipoProduzione 1 and 4 are passed on to
            // CalcolaSconto; when no such department exists, the id stays 0.
            int idrepartoprincipale = 0;
            if (ListaRepartiCompleta.FirstOrDefault(x => x.TipoProduzione == 1) != null) idrepartoprincipale = ListaRepartiCompleta.FirstOrDefault(x => x.TipoProduzione == 1).Id;
            int idrepartobarcaffe = 0;
            if (ListaRepartiCompleta.FirstOrDefault(x => x.TipoProduzione == 4) != null) idrepartobarcaffe = ListaRepartiCompleta.FirstOrDefault(x => x.TipoProduzione == 4).Id;
            // Discounts run only when there are discounts and a non-zero value, so complimentary
            // charges keep a null Sconto.
            if (listasconti != null && listasconti.Count() != 0 && addebito.Valore != 0)
            {
                decimal valoreaddebito = addebito.Valore;
                addebito.ScontoEvidenziato = 0;
                // Non-early discounts go first, and each works on the value left by the previous
                // one; early discounts follow on the already reduced value.
                foreach (var item in listasconti.Where(x => x.Sconto.swEarly != true))
                {
                    var valsconto = addebito.ScontoEvidenziato.Value;
                    decimal appoggioval = valoreaddebito;
                    valoreaddebito = CalcolaSconto(item, addebito, ospite, idrepartoprincipale, idrepartobarcaffe, valoreaddebito, ref valsconto, swarrotondasconto);
                    // The reduction from each discount is summed into a clone of that discount on
                    // the charge, keyed by Id, so a discount applied several times keeps one
                    // entry.
                    decimal differenza = appoggioval - valoreaddebito;
                    if (differenza != 0)
                    {
                        var scontoint = addebito.ListaSconti.FirstOrDefault(x => x.Id == item.Sconto.Id);
                        if (scontoint == null)
                        {
                            scontoint = item.Sconto.Clone() as Scontisupplementi;
                            scontoint.ValoreAddebito = 0;
                            addebito.ListaSconti.Add(scontoint);
                        }
                        scontoint.ValoreAddebito += differenza;
                    }
                    // CalcolaSconto updates valsconto through ref, and the result is written back
                    // after each discount.
                    addebito.ScontoEvidenziato = valsconto;
                }
                foreach (var item in listasconti.Where(x => x.Sconto.swEarly == true))
                {
                    var valsconto = addebito.ScontoEvidenziato.Value;
                    decimal appoggioval = valoreaddebito;
                    valoreaddebito = CalcolaSconto(item, addebito, ospite, idrepartoprincipale, idrepartobarcaffe, valoreaddebito, ref valsconto, swarrotondasconto);
                    decimal differenza = appoggioval - valoreaddebito;
                    if (differenza != 0)
                    {
                        var scontoint = addebito.ListaSconti.FirstOrDefault(x => x.Id == item.Sconto.Id);
                        if (scontoint == null)
                        {
                            scontoint = item.Sconto.Clone() as Scontisupplementi;
                            scontoint.ValoreAddebito = 0;
                            addebito.ListaSconti.Add(scontoint);
                        }
                        scontoint.ValoreAddebito += differenza;
                        // Only early discounts add to ScontoEarly as well.
                        addebito.ScontoEarly += differenza;
                    }
                    addebito.ScontoEvidenziato = valsconto;
                }
                // The total discount is the original value minus the final value, e.g. 100 reduced
                // to 85 gives Sconto 15; a result above the original is capped, giving Sconto 0.
                if (valoreaddebito != addebito.Valore)
                {
                    if (valoreaddebito > addebito.Valore) valoreaddebito = addebito.Valore;
                    addebito.Sconto = addebito.Valore - valoreaddebito;
                    // A zero shown discount is stored as null, but only when the value changed.
                    if (addebito.ScontoEvidenziato == (decimal)0)
                        addebito.ScontoEvidenziato = null;
                }
            }
        }
    }
}
