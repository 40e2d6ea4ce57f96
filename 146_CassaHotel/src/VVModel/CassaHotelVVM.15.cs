/*
 * Turns the current cash document (CassaCorrente) into printable ContiHotel pages collected in
 * ListaConti, and manages its document number. CreaDettaglioDocumento takes and checks a number
 * for a real print and sets the heading. It may add a stamp-duty line to an invoice. It then
 * spreads the detail rows over pages of DatiGeneraliHotel.ContoNumeroRighe rows, filling each page
 * header through IntestaDocumento. When a number was just taken, some failure paths pass it to
 * Varie.ScalaNumerazione and return false; AbortisciConto does the same for an abandoned document.
 * ListaConti is only appended to in this code, never cleared.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using CassaHotel.Model;
using LibreriaHotel.Model;
using LibreriaModelStampe.Model;
using GestioneAnagrafica.Model;
using LibreriaStampe;
using CassaHotel.Options;
using Libreria;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaModelStampe;
using Microsoft.EntityFrameworkCore;
using CassaHotel.DataAccess;
using System.ComponentModel;
using Controlli;
using GestioneAnagrafica.DataAccess;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Passes the current number to Varie.ScalaNumerazione under the working-date year and the
        /// raw document type. It then zeroes NumeroDocumento, so the next CreaDettaglioDocumento
        /// call takes a fresh number.
        /// </summary>
        private void AbortisciConto()
        {
            Varie.ScalaNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year,
                (int)CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, CassaCorrente.NumeroDocumento);
            CassaCorrente.NumeroDocumento = 0;
        }

        /// <summary>
        /// Returns false when the user stops or a numbering or header check fails, and true
        /// otherwise. With anteprima true, the numbering, date, customer and fiscal-number steps
        /// are skipped, but the stamp-duty step still runs. Preview pages keep the "Anteprima di
        /// stampa" heading and show the ruled lines.
        /// </summary>
        private bool CreaDettaglioDocumento(bool anteprima)
        {
            // Quantity and unit value of the automatic stamp-duty row; the 2 matches the
            // ImportoBollo set further down.
            const int QuantitaOmaggio = 1;
            const int ValoreOmaggio = 2;
            // Only the numbering check sets e to false, and that branch returns at once, so the
            // final return e always yields true.
            var e = true;
            var parametro = new ParametriConto();
            parametro.IntestazioneDocumento = "Anteprima di stampa";
            parametro.VisibilitaFincatura = Visibility.Collapsed;
            parametro.VisibilitaImporti = Visibility.Visible;
            if (!anteprima)
            {
                // Only a document with a null or zero number takes one here; a document that
                // already has a number keeps it.
                if (CassaCorrente.NumeroDocumento.IsNullOrZero())
                {
                    var anno = CassaCorrente.DataDocumento.Year;
                    // A document date before 2000, such as an unset DateTime with year 1, falls
                    // back to the working-date year for the numbering series.
                    if (anno < 2000) anno = DatiGeneraliHotel.DataLavoro.Year;
                    var numero = Varie.GetNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, anno, (int)CassaCorrente.Sezionale, VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC), true);
                    // "D" (duplicate) always aborts and "S" (missing previous number) aborts only
                    // if the user answers No; any other result goes on with the number.
                    switch (LibreriaHotelProvider.ControlloNumerazione(StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, anno, CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, numero, DatiGeneraliHotel.swNumerazioneNC))
                    {
                        case "D":
                            MessageBox.Show(
                                "Errore nella numerazione del documento: " +
                                CassaCorrente.TipoDocumento + " " + numero + " duplicato",
                                InfoGlobali.TitoloMessaggio,
                                MessageBoxButton.OK, MessageBoxImage.Error);
                            e = false;
                            break;
                        case "S":
                            if (MessageBox.Show(
                                    "Errore nella numerazione del documento: " +
                                    CassaCorrente.TipoDocumento + " " + numero + " manca precedente! Continuo?",
                                    InfoGlobali.TitoloMessaggio,
                                    MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) ==
                                MessageBoxResult.No)
                                e = false;
                            break;
                    }

                    // Hands the just-taken number to ScalaNumerazione with the same year and
                    // mapped type used to take it, and returns before any page is built.
                    if (!e)
                    {
                        Varie.ScalaNumerazione("CASSA", StrutturaFiltro.CodiceAzienda,
                            StrutturaFiltro.CodiceAttivita, anno,
                            (int)CassaCorrente.Sezionale, VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC), numero);
                        return e;
                    }

                    // swContoModificato is raised because the document now carries a number it did
                    // not have when loaded.
                    CassaCorrente.NumeroDocumento = numero;
                    swContoModificato = true;
                }

                switch (CassaCorrente.TipoDocumento)
                {
                    case "RF":
                        parametro.IntestazioneDocumento = "Ricevuta fiscale";
                        break;
                    case "IC":
                        parametro.IntestazioneDocumento = "Incasso cash";
                        break;
                    case "FT":
                        parametro.IntestazioneDocumento = "Fattura";
                        break;
                    case "NC":
                        parametro.IntestazioneDocumento = "Nota di credito";
                        break;
                }

                // Offers to move an RF, FT or NC document dated in the past to today, and only
                // while its number still equals 0.
                if ((CassaCorrente.TipoDocumento == "RF" || CassaCorrente.TipoDocumento == "FT" ||
                     CassaCorrente.TipoDocumento == "NC") && DateTime.Now.Date > CassaCorrente.DataDocumento &&
                    CassaCorrente.NumeroDocumento == 0)
                    if (MessageBox.Show("Adeguo la data del documento al " + DateTime.Now.Date.ToShortDateString() + "?",
                            InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                            MessageBoxResult.Yes) == MessageBoxResult.Yes)
                        CassaCorrente.DataDocumento = DateTime.Now.Date;
                var intest = string.Empty;
                var parametro2 = parametro;
                // Extends the heading with the number formatted by FormaNumeroDocumento and the
                // short date, e.g. "Fattura nr. <number> del <date>".
                parametro2.IntestazioneDocumento = parametro.IntestazioneDocumento + " nr. " +
                                                   VarieHotel.FormaNumeroDocumento(CassaCorrente.IdStrutturaRicettiva,
                                                       CassaCorrente.NumeroDocumento, CassaCorrente.Sezionale, ref intest) +
                                                   " del " + CassaCorrente.DataDocumento.ToShortDateString();
            }
            else
            {
                parametro.VisibilitaFincatura = Visibility.Visible;
            }

            // Addebito "A" hides the amount column, and the row text below then also leaves out
            // unit values.
            if (CassaCorrente.Addebito == "A") parametro.VisibilitaImporti = Visibility.Collapsed;
            var conto = new ContiHotel();
            IntestaDocumento(conto, CassaCorrente, parametro);

            PreparaDocumento();
            //controllo se devo inserire l'iva di bollo
            if (DatiGeneraliHotel.swAutomatismoBollo == true && CassaCorrente.TipoDocumento == "FT" &&
                CassaCorrente.Id == 0 && (CassaCorrente.DatiFe == null ||
                                          CassaCorrente.DatiFe.ImportoBollo.IsNullOrZero()))
            {
                // Duty applies only from a total of 77.47 upward and only when the VAT rows sum to
                // zero tax, e.g. 77.46 adds nothing.
                if (CassaCorrente.TotaleDocumento >= 77.47m && CassaCorrente.ListaIva.Sum(x => x.Imposta).ToDecimal() == 0m)
                {
                    if (CassaCorrente.DatiFe == null)
                    {
                        CassaCorrente.DatiFe = new Datife();
                        CassaCorrente.DatiFeDoc = new Datifedocumenti();
                    }

                    // ImportoBollo becomes 2 even when no duty VAT code is configured; in that
                    // case no row is added and the totals stay as they are.
                    CassaCorrente.DatiFe.ImportoBollo = 2;
                    if (!string.IsNullOrEmpty(DatiGeneraliHotel.CodiceIvaBollo))
                    {
                        var ivaBollo = new Cassadettaglio()
                        {
                            Descrizione = "Imposta di bollo",
                            Quantita = QuantitaOmaggio,
                            ValoreUnitario = ValoreOmaggio,

                            Valore = ValoreOmaggio,
                            CodiceIva = DatiGeneraliHotel.CodiceIvaBollo
                        };
                        CassaCorrente.ListaDettaglio.Add(ivaBollo);
                        // The same 2 is added to the complessivo, document and net-to-pay totals
                        // so they match the added row.
                        CassaCorrente.TotaleComplessivo = CassaCorrente.TotaleComplessivo + CassaCorrente.DatiFe.ImportoBollo;
                        CassaCorrente.TotaleDocumento = CassaCorrente.TotaleDocumento + CassaCorrente.DatiFe.ImportoBollo;
                        CassaCorrente.NettoAPagare = CassaCorrente.NettoAPagare + CassaCorrente.DatiFe.ImportoBollo;
                        // Reuses an existing VAT row with the duty code; otherwise it creates one,
                        // linking its Codiva from ListaCodiciIva.
                        var ivaBolloDett = CassaCorrente.ListaIva.FirstOrDefault(x => x.CodiceIva == DatiGeneraliHotel.CodiceIvaBollo);
                        if (ivaBolloDett == null)
                        {
                            ivaBolloDett = new Cassaiva();
                            ivaBolloDett.CodiceIva = DatiGeneraliHotel.CodiceIvaBollo;
                            ivaBolloDett.Codiva = ListaCodiciIva.FirstOrDefault(x => x.Codice == DatiGeneraliHotel.CodiceIvaBollo);
                            CassaCorrente.ListaIva.Add(ivaBolloDett);
                        }
                        ivaBolloDett.Imponibile += CassaCorrente.DatiFe.ImportoBollo.Value;
                        // The duty goes onto the first payment, otherwise the first suspended
                        // item; with neither, no settlement amount changes.
                        if (CassaCorrente.ListaIncassi.Count() != 0)
                        {
                            CassaCorrente.ListaIncassi[0].Valore += CassaCorrente.DatiFe.ImportoBollo.Value;
                        }
                        else if (CassaCorrente.ListaSospesi.Count() != 0)
                        {
                            CassaCorrente.ListaSospesi[0].Importo += CassaCorrente.DatiFe.ImportoBollo.Value;
                        }
                        MessageBox.Show("Inserita automaticamente imposta di bollo", InfoGlobali.TitoloMessaggio,
                         MessageBoxButton.OK, MessageBoxImage.Information);
                    }
                }
            }
            // contEntry counts the rows on the current page. With ContoNumeroRighe at 20, the 21st
            // row closes page one into ListaConti and opens a new page with the same header.
            var contEntry = 0;
            foreach (var dettaglio in CassaCorrente.ListaDettaglio)
            {
                if (contEntry == DatiGeneraliHotel.ContoNumeroRighe)
                {
                    ListaConti.Add(conto);
                    conto = new ContiHotel();
                    IntestaDocumento(conto, CassaCorrente, parametro);
                    contEntry = 0;
                }

                contEntry++;
                decimal quantita = default(decimal);
                if (dettaglio.Quantita != null) quantita = dettaglio.Quantita.Value;
                decimal valore = default(decimal);
                if (dettaglio.ValoreUnitario != null) valore = dettaglio.ValoreUnitario.Value;
                // An empty row description falls back to the linked service's description.
                var dettaglioOspite = string.IsNullOrEmpty(dettaglio.Descrizione)
                    ? dettaglio.Servizio.Descrizione
                    : dettaglio.Descrizione;
                var dettaglioOspiteOrig = dettaglioOspite;
                // Column layout is built when the text fits in 30 characters, or when it is longer
                // and the quantity exceeds 1. A longer text with quantity 1 or less is printed as
                // it stands, without columns.
                if ((dettaglioOspite.Length > 30 && quantita > decimal.One) || dettaglioOspite.Length <= 30)
                {
                    dettaglioOspite = FunzioniStringhe.PadRight(dettaglioOspite, 30);
                    var servizio = ListaServizi.FirstOrDefault(x => x.Id == dettaglio.IdServizi);
                    // Per-person services show quantity times guests, e.g. 3 and 2 give "      3x2
                    // ". Other rows show the quantity with two comma decimals in 10 characters, or
                    // 10 blanks when it is 0.
                    if (servizio?.htlswAddebitoPersona == true && !dettaglio.NumeroOspiti.IsNullOrZero())
                        dettaglioOspite += quantita.ToString("###0").PadLeft(7) + "x" + dettaglio.NumeroOspiti.ToString().PadRight(2);
                    else
                        dettaglioOspite += quantita != 0m ? quantita.ToString("###0.00").Replace('.', ',').PadLeft(10) : FunzioniStringhe.PadRight(10);
                    if (CassaCorrente.Addebito != "A" && valore != 0m)
                        dettaglioOspite += valore.ToString("#####0.00").Replace('.', ',').PadLeft(12);
                }

                // Page fields are reached by reflection with a two-digit suffix, so row 3 writes
                // Descrizione03. The page type must expose one property set per row up to
                // ContoNumeroRighe.
                conto.GetType()
                    .GetProperty("Descrizione" + contEntry.ToString("00"))
                    .SetValue(conto, dettaglioOspite, null);
                conto.GetType()
                    .GetProperty("Importo" + contEntry.ToString("00"))
                    .SetValue(conto, dettaglio.Valore, null);
                conto.GetType()
                    .GetProperty("DescrizioneTesto" + contEntry.ToString("00"))
                    .SetValue(conto, dettaglioOspite, null);
                // Quantita is left unset for a null or zero quantity, while Valore is always
                // written, as 0 when missing.
                if (!dettaglio.Quantita.IsNullOrZero())
                    conto.GetType()
                        .GetProperty("Quantita" + contEntry.ToString("00"))
                        .SetValue(conto, quantita, null);
                conto.GetType()
                    .GetProperty("Valore" + contEntry.ToString("00"))
                    .SetValue(conto, valore, null);
                // A text over 30 characters with quantity above 1 continues in the next slot, from
                // character 30 on. That slot may open a new page first.
                if (dettaglioOspiteOrig.Length <= 30 || quantita <= decimal.One) continue;
                if (contEntry == DatiGeneraliHotel.ContoNumeroRighe)
                {
                    ListaConti.Add(conto);
                    conto = new ContiHotel();
                    IntestaDocumento(conto, CassaCorrente, parametro);
                    contEntry = 0;
                }

                contEntry++;
                conto.GetType()
                    .GetProperty("Descrizione" + contEntry.ToString("00"))
                    .SetValue(conto, dettaglioOspiteOrig.Substring(30), null);
            }

            // conto is passed by ref, so the page appended below is whatever ChiudiDocumento
            // leaves in it.
            ChiudiDocumento(ref conto, parametro, contEntry);

            // Payments go to the register list only for non-deferred documents. A payment type
            // with no register code or a zero code is sent as 1.
            if (CassaCorrente.swDifferito is null or false)
            {
                conto.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso>();
                foreach (var incj in CassaCorrente.ListaIncassi)
                {
                    var jinc = new RegistratoreCassaIncasso();
                    jinc.ImportoIncasso = incj.Valore;
                    if (!incj.TipoIncasso.PagamentoRegistratoreCassa.IsNullOrZero())
                        jinc.TipoIncasso = incj.TipoIncasso.PagamentoRegistratoreCassa.Value;
                    else
                        jinc.TipoIncasso = 1;
                    conto.ListaIncassi.Add(jinc);
                }
            }

            // The email note appears only for this licence code, a non-deferred document with a
            // client, and a holder whose email is filled in.
            if (InfoGlobali.LicenzaUso == "615" && CassaCorrente.IdCliente != null && CassaCorrente.swDifferito != true &&
              CassaCorrente.Intestatario != null && !string.IsNullOrEmpty(CassaCorrente.Intestatario.IndirizzoEmail))
            {
                conto.InvioEmail = "Inviata email all'indirizzo: " + CassaCorrente.Intestatario.IndirizzoEmail;
            }
            ListaConti.Add(conto);

            if (!anteprima && (CassaCorrente.TipoDocumento == "FT" || CassaCorrente.TipoDocumento == "NC"))
            {
                // Returns without touching the numbering, and the pages built above stay in
                // ListaConti.
                if (CassaCorrente.Intestatario == null)
                {
                    MessageBox.Show("Attenzione manca intestatario documento!", InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.OK, MessageBoxImage.Question);
                    return false;
                }

                // A reprint skips the tax-code prompt.
                if (string.IsNullOrEmpty(CassaCorrente.Intestatario.CodiceFiscale) &&
                    string.IsNullOrEmpty(CassaCorrente.Intestatario.PartitaIva) && swRistampa == false)
                    if (MessageBox.Show("Mancano codice fiscale e/o partita IVA! Continuo?", InfoGlobali.TitoloMessaggio,
                            MessageBoxButton.YesNo, MessageBoxImage.Question,
                            MessageBoxResult.No) == MessageBoxResult.No)
                    {
                        // Only a document not yet saved gives bridator number back; a saved one keeps
                        // the number it was stored with.
                        if (CassaCorrente.Id == 0)
                        {
                            Varie.ScalaNumerazione("CASSA", StrutturaFiltro.CodiceAzienda,
                                StrutturaFiltro.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year,
                                (int)CassaCorrente.Sezionale, CassaCorrente.TipoDocumento,
                                CassaCorrente.NumeroDocumento);
                            CassaCorrente.NumeroDocumento = 0;
                        }

                        return false;
                    }
            }

            if (anteprima == false)
                switch (CassaCorrente.TipoDocumento)
                {
                    case "RF":
                    case "FT":
                    case "NC":
                        // RF always takes a fiscal number; FT and NC take one only when dated
                        // before 2019.
                        if (CassaCorrente.DataDocumento.Year < 2019 ||
                            (CassaCorrente.TipoDocumento != "FT" && CassaCorrente.TipoDocumento != "NC"))
                        {
                            if (string.IsNullOrEmpty(CassaCorrente.NumeroFiscale))
                            {
                                CassaCorrente.NumeroFiscale = Varie.GetSezionale("SEZIONALI",
                                    StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, 0,
                                    (int)CassaCorrente.Sezionale, "", true);
                                // Each page beyond the first makes one more GetSezionale call with
                                // its result discarded, e.g. three pages give three calls in all.
                                if (ListaConti.Count() > 1)
                                    for (var contIncassi = 1; contIncassi < ListaConti.Count(); contIncassi++)
                                        Varie.GetSezionale("SEZIONALI",
                                            StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, 0,
                                            (int)CassaCorrente.Sezionale, "", true);
                            }
                        }

                        break;
                }

            return e;
        }

        /// <summary>
        /// Header-only variant: passes no parameters, so heading, visibility and receipt fields
        /// stay untouched.
        /// </summary>
        private void IntestaDocumento(ContiHotel conto, Cassa cassa)
        {
            IntestaDocumento(conto, cassa, null);
        }

        private void IntestaDocumento(ContiHotel conto, Cassa cassa, ParametriConto parametri)

        {
            if (parametri != null)
            {
                conto.IntestazioneDocumento = parametri.IntestazioneDocumento;
                conto.VisibilitaFincatura = parametri.VisibilitaFincatura;
                conto.VisibilitaImporti = parametri.VisibilitaImporti;
                // Scontrino takes NumeroFiscale, but only when NumeroScontrino is non-zero.
                if (!cassa.NumeroScontrino.IsNullOrZero()) conto.Scontrino = cassa.NumeroFiscale;
            }

            if (cassa.Intestatario != null)
            {
                // Reloads the holder from GestioneAnagraficaProvider on every page and replaces
                // cassa.Intestatario with the loaded record.
                cassa.Intestatario = GestioneAnagraficaProvider.GetAnagrafica(cassa.Intestatario.Id);
                conto.Intestazione1 = cassa.Intestatario.RagionprineVane;
                conto.Intestazione2 = cassa.Intestatario.IndirizzoLegaleCompleto;
                conto.Intestazione3 =
                    GestioneAnagrafica.Varie.DescrizioneComuneCompleta(cassa.Intestatario.CapLegale, cassa.Intestatario.ComuneLegale,
                        cassa.Intestatario.LocalitaLegale);
                if (!string.IsNullOrEmpty(cassa.Intestatario.CodiceFiscale))
                    conto.CodiceFiscale = "C.F. " + cassa.Intestatario.CodiceFiscale;
                if (!string.IsNullOrEmpty(cassa.Intestatario.PartitaIva))
                    conto.PartitaIVA = "P.IVA " + cassa.Intestatario.PartitaIva;
                cassa.IdAnagraficaIntestatario = cassa.Intestatario.Id;
            }

            // A client with a fiscal representative overwrites this line with the representative's
            // VAT number and name.
            if (cassa.Referente != null) conto.Intestazione4 = cassa.Referente.RagionprineVane;
            if (cassa.IdCliente != null)
            {
                var cliente = ListaClifor.FirstOrDefault(x => x.Id == cassa.IdCliente);
                if (cliente != null)
                    if (cliente.IdRappresentanteFiscale != null)
                    {
                        var rFiscale =
                            GestioneAnagraficaProvider.GetAnagrafica((int)cliente.IdRappresentanteFiscale);
                        conto.Intestazione4 = "Rappr.fiscale: " + rFiscale.PartitaIva + " " +
                                              rFiscale.RagionprineVane;
                    }
            }

            conto.DataArrivo = cassa.DataArrivo;
            conto.DataPartenza = cassa.DataPartenza;
            conto.NumeroOspiti = cassa.NumeroOspiti;
            conto.NumeroGratuita = cassa.NumeroGratuita;
            conto.Camera = cassa.Camera;
            conto.Sezionale = (int)cassa.Sezionale;
            conto.TipoCalcolo = cassa.TipoCalcolo;
            conto.TipoFatturazione = cassa.TipoFatturazione;
            conto.TipoDocumento = cassa.TipoDocumento;
            conto.DataDocumento = cassa.DataDocumento;
            conto.NumeroDocumento = cassa.NumeroDocumento;
            var intest = string.Empty;
            // The suffix comes from CassaCorrente rather than the cassa argument, so it reflects
            // the current document whichever cassa is passed.
            VarieHotel.FormaNumeroDocumento(CassaCorrente.IdStrutturaRicettiva,
                CassaCorrente.NumeroDocumento, CassaCorrente.Sezionale, ref intest);
            conto.Suffisso = intest;
        }
    }
}
