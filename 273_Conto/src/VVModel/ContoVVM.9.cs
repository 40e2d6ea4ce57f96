/*
 * Builds and checks the payment side of the current document and prints hotel pre-bills. For
 * printing, each cash entry is turned into one or more ContiHotel pages: IntestaDocumento fills
 * each page header, the lines go into numbered Descrizione/Importo properties, ChiudiPreConto puts
 * the totals on the last page, and RichiamoPreconto picks the print layout. The payment methods
 * share CassaCorrente and CassaIncassiCorrente. NuovoIncasso or ModificaIncasso opens an entry,
 * and AggiornaIncasso or CancellaIncasso closes it. Every change ends in AggiornaContante, which
 * rebuilds the split payment, bonus and cash balancing entries from ResiduoContante.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Conto.DataAccess;
using Conto.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using System.ComponentModel;
using System.Windows;

namespace Conto.VVModel
{
    public partial class ContoVVM : INotifyPropertyChanged
    {
        #region Documenti
        /// <summary>
        /// Controllo bontà del documento fiscale
        /// </summary>
        /// <returns></returns>
        private Boolean ControlloDocumento()
        {
            // Runs two independent checks and keeps going after the first failure, so a single
            // error message covers both.
            Boolean ok = true;
            // Sum of every payment collected plus every outstanding item. It must equal the
            // document total once the adjustments below are removed.
            Decimal importo = 0;
            //Controllo depositi
            foreach (Cassaincassi incasso in CassaCorrente.ListaIncassi)
                importo += incasso.Valore;
            foreach (Partite sospesi in CassaCorrente.ListaSospesi)
                importo += sospesi.Importo;
            Decimal TotaleDocumento = FunzioniNumeriche.ToDecimal(CassaCorrente.TotaleDocumento);
            // The deposit is deducted only when there is no unpaid amount, as in ResiduoContante.
            // Example: total 100, deposit 20, cash discount 5, nothing unpaid gives 75, so
            // payments plus outstanding items must come to 75.
            if (FunzioniNumeriche.IsNullOrZero(CassaCorrente.CorrispettivoNonPagato))
                TotaleDocumento -= FunzioniNumeriche.ToDecimal(CassaCorrente.CaparraDeposito);
            TotaleDocumento -= FunzioniNumeriche.ToDecimal(CassaCorrente.ScontoCassa);
            TotaleDocumento -= FunzioniNumeriche.ToDecimal(CassaCorrente.CorrispettivoNonPagato);
            // Both sides are rounded to two decimals before the exact comparison, so sub-cent
            // differences do not fail the check.
            TotaleDocumento = FunzioniNumeriche.Arrotonda(TotaleDocumento, 2);
            importo = FunzioniNumeriche.Arrotonda(importo, 2);
            if (importo != TotaleDocumento)
                ok = false;
            //Controllo IVA
            importo = 0;
            // Second check: taxable amount plus tax over all VAT lines, except those flagged as
            // free gifts, must equal the gross document total with no deductions.
            foreach (var iva in CassaCorrente.ListaIva.Where(z => z.swOmaggio != true))
                importo += (iva.Imponibile + FunzioniNumeriche.ToDecimal(iva.Imposta));
            TotaleDocumento = FunzioniNumeriche.ToDecimal(CassaCorrente.TotaleDocumento);
            TotaleDocumento = FunzioniNumeriche.Arrotonda(TotaleDocumento, 2);
            importo = FunzioniNumeriche.Arrotonda(importo, 2);
            if (importo != TotaleDocumento)
                ok = false;

            // A failed check is reported to the user here, so callers only need the boolean
            // result.
            if (!ok)
                MessageBox.Show("ATTENZIONE! Documento errato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return ok;
        }
        #endregion
        #region Stampe
        #region Preconti
        /// <summary>
        /// Attiva la stampa del preconto
        /// </summary>
        /// <returns></returns>
        private Boolean CanStampaPreConto()
        {
            // Only account type "F" can print a pre-bill. The method also sets the print button
            // visibility as a side effect, so it must run whenever the command state is queried.
            if (TipoConto == "F")
            {
                swStampaVisibile = Visibility.Visible;
                // Printing is enabled only when there is at least one cash entry to print.
                if (ListaCassa.Count != 0)
                    return true;
                else
                    return false;
            }
            else
            {
                swStampaVisibile = Visibility.Hidden;
                return false;
            }
        }
        /// <summary>
        /// Stampa preconto
        /// </summary>
        private void StampaPreConti()
        {
            // Starts a fresh page collection. CreaDettaglioPreConto appends one or more pages for
            // each cash entry.
            ListaConti = new ObservableCollection<LibreriaModelStampe.Model.ContiHotel>();
            foreach (Cassa cassa in ListaCassa)
                if (swEscludiPerconto && cassa.Addebito == "A") continue;
                else
                    CreaDettaglioPreConto(cassa);
            // If every entry was excluded, nothing is printed.
            if (ListaConti.Count() == 0) return;
            // Only the first page gets the window flag, so the print is shown once for the whole
            // batch.
            ListaConti[0].swFinestra = true;
            RichiamoPreconto();
        }

        /// <summary>
        /// Richiama stampa di preconto
        /// </summary>
        private void RichiamoPreconto()
        {
            // For this licence code, each page is relabelled as a pro-forma bill. Its document
            // total becomes the overall total minus the advance, and the Hotel.ContoHotel
            // commercial-document routine prints it.
            if (InfoGlobali.LicenzaUso == "1062")
            {
                foreach (LibreriaModelStampe.Model.ContiHotel conto in listaconti)
                {
                    conto.IntestazioneDocumento = "Conto proforma";
                    conto.TotaleDocumento = FunzioniNumeriche.SottraiValore(conto.TotaleComplessivo, conto.Acconto);
                }
                // Sets the current structure id globally before the print call, so the printing
                // routine works on the right structure.
                InfoGlobali.IdStrutturaRicettivaCorrente = StrutturaCorrente.Id;
                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, listaconti, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
            }
            else
            {
                // Otherwise the general setting chooses between the landscape and standard layouts
                // of the Hotel.PrecontoHotel print, both invoked by type and method name.
                if (DatiGeneraliHotel.swPrecontoOrizzontale != null && (bool)DatiGeneraliHotel.swPrecontoOrizzontale)
                    LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.PrecontoHotel", "StampaDocumentoOrizzontale");
                else
                    LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaConti, "Hotel.PrecontoHotel", "StampaDocumento");
            }
        }
        /// <summary>
        /// Prints a single cash entry with the same steps as StampaPreConti, but without the
        /// charge-type exclusion.
        /// </summary>
        internal void StampaPreConto(Cassa cassa)
        {
            ListaConti = new ObservableCollection<LibreriaModelStampe.Model.ContiHotel>();
            CreaDettaglioPreConto(cassa);
            ListaConti[0].swFinestra = true;
            RichiamoPreconto();
        }
        /// <summary>
        /// Appronta del conto hotel per la stampa del preconto
        /// </summary>
        /// <param name="cassa"></param>
        private void CreaDettaglioPreConto(Cassa cassa)
        {
            // The language is passed in when the page is created, and descrizionepreconto uses the
            // same language for translated descriptions.
            LibreriaModelStampe.Model.ContiHotel conto = new LibreriaModelStampe.Model.ContiHotel(LinguaPreconto);
            // For charge type "A" with a client, the current holder becomes the contact and the
            // client's registry record becomes the holder. This changes the Cassa object itself,
            // and First requires the client to be in ListaClifor.
            if (cassa.Addebito == "A" && cassa.IdCliente != null)
            {
                cassa.Referente = cassa.Intestatario;
                // Prelevo il cliente...
                cassa.Intestatario = ListaClifor.First(x => x.Id == cassa.IdCliente).Anagrafica;
            }
            IntestaDocumento(conto, cassa);
            int recordcount = 0;
            // When charges are not grouped, the detail list is replaced by a copy sorted by
            // service date, then by service type.
            if (!swRaggruppamentoAddebiti)
                cassa.ListaDettaglio = new ObservableCollection<Cassadettaglio>(cassa.ListaDettaglio.OrderBy(o => o.DataErogazione).ThenBy(o1 => o1.TipoServizio));
            // Number of lines per page: 40 by default. For the landscape layout it is 42, or 27
            // under one licence code.
            int maxrecordcount = 40;
            if (DatiGeneraliHotel.swPrecontoOrizzontale != null && (bool)DatiGeneraliHotel.swPrecontoOrizzontale)
            {
                if (InfoGlobali.LicenzaUso != "163")
                    maxrecordcount = 42;
                else
                    maxrecordcount = 27;
            }

            // Lists each detail line unless calculation type is "F" and department printing is on.
            // In that case it prints one line per service date and department.
            if (cassa.TipoCalcolo != "F" || !swStampaReparto)
            {
                foreach (Cassadettaglio dettaglio in cassa.ListaDettaglio)
                {
                    if (dettaglio.IdServizi != null)
                    {
                        Servizi servizio = ListaServizi.FirstOrDefault(x => x.Id == dettaglio.IdServizi);
                        // Services flagged as tips are skipped before the line counter moves, so
                        // they take no slot on the page. The tip total is handled after
                        // ChiudiPreConto.
                        if (servizio != null && servizio.htlswServizioMance == true)
                            continue;
                    }

                    if (recordcount == maxrecordcount)
                    {
                        ListaConti.Add(conto);
                        conto = new LibreriaModelStampe.Model.ContiHotel(LinguaPreconto);
                        IntestaDocumento(conto, cassa);
                        recordcount = 0;
                    }
                    recordcount++;
                    decimal quantita = 0;
                    if (dettaglio.Quantita != null)
                        quantita = (decimal)dettaglio.Quantita;
                    decimal prezzo = 0;
                    if (dettaglio.ValoreUnitario != null)
                        prezzo = (decimal)dettaglio.ValoreUnitario;
                    string linea = string.Empty;
                    string descrizioneStampa = string.Empty;
                    // Lines get the detailed layout when their group is not being aggregated. This
                    // applies to ordinary charges unless swRaggruppamentoAddebiti is set, and to
                    // arrangements (type "A") unless swRaggruppamentoArrangiamenti is set.
                    if ((!swRaggruppamentoAddebiti && dettaglio.TipoServizio != "A") || (!swRaggruppamentoArrangiamenti && dettaglio.TipoServizio == "A"))
                    {
                        descrizioneStampa = descrizioneservizio(dettaglio);
                        if (LinguaPreconto != null)
                            descrizioneStampa = descrizionepreconto(dettaglio.IdServizi, descrizioneStampa);
                        // With a room filter the room column is left out: date padded to 11, then
                        // description 30, quantity 10 and price 12 wide. The decimal point is
                        // replaced by a comma whatever the culture.
                        if (!string.IsNullOrEmpty(CameraFiltro))
                        {
                            if (dettaglio.DataErogazione != null)
                                linea = ((DateTime)dettaglio.DataErogazione).ToString("dd/MM/yyyy");
                            linea = linea.PadRight(11);
                            linea += Libreria.FunzioniStringhe.PadRight(descrizioneStampa, 30) + quantita.ToString("###0.00").Replace('.', ',').PadLeft(10) + prezzo.ToString("#####0.00").Replace('.', ',').PadLeft(12);
                        }
                        else
                        {
                            // Without a room filter, each line starts with the room padded to 7
                            // and a space, and the date area is padded to 19 characters.
                            linea = Libreria.FunzioniStringhe.PadRight(dettaglio.Camera, 7) + " ";
                            if (dettaglio.DataErogazione != null)
                                linea += ((DateTime)dettaglio.DataErogazione).ToString("dd/MM/yyyy");
                            linea = linea.PadRight(19);
                            linea += Libreria.FunzioniStringhe.PadRight(descrizioneStampa, 30) + quantita.ToString("###0.00").Replace('.', ',').PadLeft(10) + prezzo.ToString("#####0.00").Replace('.', ',').PadLeft(12);
                        }
                    }
                    else
                    {
                        // Aggregated lines use the stored description and have no date or room
                        // columns.
                        descrizioneStampa = dettaglio.Descrizione;
                        if (LinguaPreconto != null)
                            descrizioneStampa = descrizionepreconto(dettaglio.IdServizi, descrizioneStampa);
                        Servizi arrangiamento = ListaArrangiamenti.FirstOrDefault(x => x.Id == dettaglio.IdServizi);
                        // Per-person arrangements print the whole quantity padded to 7, then "x",
                        // then the guest count padded to 2. That is 10 characters, the same width
                        // as the normal quantity column, so prices stay aligned.
                        if (arrangiamento != null && arrangiamento.htlswAddebitoPersona == true && !FunzioniNumeriche.IsNullOrZero(dettaglio.NumeroOspiti))
                            linea += Libreria.FunzioniStringhe.PadRight(descrizioneStampa, 30) + quantita.ToString("###0").PadLeft(7) + "x" + dettaglio.NumeroOspiti.ToString().PadRight(2);
                        else
                            linea += Libreria.FunzioniStringhe.PadRight(descrizioneStampa, 30) + quantita.ToString("###0.00").Replace('.', ',').PadLeft(10);
                        linea += prezzo.ToString("#####0.00").Replace('.', ',').PadLeft(12);
                    }
                    // The page exposes numbered properties, Descrizione01, Descrizione02 and so
                    // on. Reflection picks the slot from the counter, so the counter must never
                    // exceed the number of properties the page class defines.
                    conto.GetType().GetProperty("Descrizione" + recordcount.ToString("00")).SetValue(conto, linea);
                    conto.GetType().GetProperty("Importo" + recordcount.ToString("00")).SetValue(conto, dettaglio.Valore);
                }
            }
            else
            {
                // Groups the details by service date and department and adds up their values,
                // giving one printed line per pair.
                var raggruppamento = cassa.ListaDettaglio
                    .GroupBy(Tdet => new { Tdet.DataErogazione, Tdet.IdReparto })
                    .Select(raggruppati => new
                    {
                        Data = raggruppati.First().DataErogazione,
                        IdReparto = raggruppati.First().IdReparto,
                        Valore = raggruppati.Sum(s => s.Valore)
                    });
                foreach (var item in raggruppamento)
                {
                    // Same page-break rule as the detailed branch.
                    if (recordcount == maxrecordcount)
                    {
                        ListaConti.Add(conto);
                        conto = new LibreriaModelStampe.Model.ContiHotel(LinguaPreconto);
                        IntestaDocumento(conto, cassa);
                        recordcount = 0;
                    }
                    recordcount++;
                    string linea = string.Empty;
                    // A missing or zero date prints as ten spaces, the width of a short date, to
                    // keep the department column aligned.
                    if (FunzioniNumeriche.IsNullOrZero(item.Data))
                        linea = "          ";
                    else
                        linea = item.Data.Value.ToShortDateString();
                    Reparti reparto = ListaReparti.FirstOrDefault(x => x.Id == item.IdReparto);
                    // If the department is not found, no text is written, but the counter has
                    // already moved on, so that slot stays empty.
                    if (reparto != null)
                    {
                        linea = linea + " " + Libreria.FunzioniStringhe.PadRight(reparto.Descrizione, 30);
                        conto.GetType().GetProperty("Descrizione" + recordcount.ToString("00")).SetValue(conto, linea);
                        conto.GetType().GetProperty("Importo" + recordcount.ToString("00")).SetValue(conto, item.Valore);
                    }
                }
            }

            // Totals go only on the last page. Earlier pages added during the loop carry only the
            // header and lines.
            ChiudiPreConto(conto, cassa);
            // The tip amount is shown and taken out of the total. TotaleDaIncassare was already
            // set in ChiudiPreConto and is not changed here.
            if (!FunzioniNumeriche.IsNullOrZero(cassa.AmmontareMance))
            {
                conto.AmmontareMance = cassa.AmmontareMance;
                conto.TotaleComplessivo =
                    FunzioniNumeriche.SottraiValore(conto.TotaleComplessivo, conto.AmmontareMance);
            }
            ListaConti.Add(conto);
        }

        /// <summary>
        /// Looks up a translation by article id and the pre-bill language code, and keeps the given
        /// text when none is found. It reads LinguaPreconto.Codice, so callers call it only when a
        /// language is set.
        /// </summary>
        private string descrizionepreconto(int? idservizi, string descrizionestampa)
        {
            Conto.Model.Traduzioni traduzione = ListaTraduzioni.FirstOrDefault(x => x.IdArticoli == idservizi && x.CodiceLingua == LinguaPreconto.Codice);
            if (traduzione != null)
                descrizionestampa = traduzione.Descrizione;
            return descrizionestampa;
        }

        /// <summary>
        /// Under one licence code, the service code padded to 3 characters and a space is put in
        /// front of the description, when the service is found.
        /// </summary>
        private string descrizioneservizio(Cassadettaglio dettaglio)
        {
            string descrizionestampa = dettaglio.Descrizione;
            if (InfoGlobali.LicenzaUso == "84")
            {
                Servizi servizio = ListaServizi.FirstOrDefault(x => x.Id == dettaglio.IdServizi);
                if (servizio != null)
                    descrizionestampa = Libreria.FunzioniStringhe.PadRight(servizio.Codice, 3) + " " + descrizionestampa;
            }
            return descrizionestampa;
        }

        /// <summary>
        /// Header with no extra parameters, so the title and visibility fields of the page are left
        /// as they are.
        /// </summary>
        private void IntestaDocumento(LibreriaModelStampe.Model.ContiHotel conto, Cassa cassa)
        {
            IntestaDocumento(conto, cassa, null);
        }

        private void IntestaDocumento(LibreriaModelStampe.Model.ContiHotel conto, Cassa cassa, ParametriConto parametri)
        {
            if (parametri != null)
            {
                conto.IntestazioneDocumento = parametri.IntestazioneDocumento;
                conto.VisibilitaFincatura = parametri.VisibilitaFincatura;
                conto.VisibilitaImporti = parametri.VisibilitaImporti;
            }
            // The holder is reloaded from the registry by id, so the printed name, address, tax
            // code and VAT number are current. The cash entry's holder id is then updated to
            // match.
            if (cassa.Intestatario != null)
            {
                //Aggiorno la traccia dell'intestatario
                cassa.Intestatario = GestioneAnagraficaProvider.GetAnagrafica(cassa.Intestatario.Id);
                conto.Intestazione1 = cassa.Intestatario.RagionprineVane;
                conto.Intestazione2 = cassa.Intestatario.IndirizzoLegaleCompleto;
                conto.Intestazione3 =
                    Varie.DescrizioneComuneCompleta(cassa.Intestatario.CapLegale, cassa.Intestatario.ComuneLegale, cassa.Intestatario.LocalitaLegale);
                if (!string.IsNullOrEmpty(cassa.Intestatario.CodiceFiscale))
                    conto.CodiceFiscale = "C.F. " + cassa.Intestatario.CodiceFiscale;
                if (!string.IsNullOrEmpty(cassa.Intestatario.PartitaIva))
                    conto.PartitaIVA = "P.IVA " + cassa.Intestatario.PartitaIva;
                cassa.IdAnagraficaIntestatario = cassa.Intestatario.Id;
            }
            // Under one licence code, a cash entry with no holder uses the description of the
            // filtered entity as its first header line.
            if (InfoGlobali.LicenzaUso == "615" && cassa.Intestatario == null && EntitaFiltro != null)
                conto.Intestazione1 = EntitaFiltro.Descrizione;
            if (cassa.Referente != null)
            {
                conto.Intestazione4 = cassa.Referente.RagionprineVane;
                cassa.IdAnagraficaReferente = cassa.Referente.Id;
            }
            conto.DataArrivo = cassa.DataArrivo;
            conto.DataPartenza = cassa.DataPartenza;
            conto.NumeroOspiti = cassa.NumeroOspiti;
            conto.NumeroGratuita = cassa.NumeroGratuita;
            conto.Sezionale = cassa.Sezionale;
            conto.Camera = cassa.Camera;
            conto.TipoCalcolo = cassa.TipoCalcolo;
            conto.TipoDocumento = cassa.TipoDocumento;
            conto.DataDocumento = cassa.DataDocumento;
            conto.NumeroDocumento = cassa.NumeroDocumento;
            var suffisso = string.Empty;
            // Only the suffix returned through ref is kept. The suffix is built from the
            // structure, document number and sectional.
            LibreriaHotel.VarieHotel.FormaNumeroDocumento(StrutturaCorrente.Id, cassa.NumeroDocumento, cassa.Sezionale, ref suffisso);
            conto.Suffisso = suffisso;
            conto.ImportoBonus = cassa.ImportoBonus;
        }

        /// <summary>
        /// Copies totals from the cash entry onto the last page. AggiornaTotaleDocumento is called
        /// first, before any total is read.
        /// </summary>
        private void ChiudiPreConto(LibreriaModelStampe.Model.ContiHotel conto, Cassa cassa)
        {
            AggiornaTotaleDocumento();
            conto.TassaSoggiorno = cassa.TassaSoggiorno;
            conto.TotaleComplessivo = cassa.TotaleComplessivo;
            conto.Acconto = cassa.Acconto;
            conto.Sconto = cassa.Sconto;
            conto.CaparraDeposito = cassa.CaparraDeposito;
            conto.NotePagina = cassa.Note;
            // Amount to collect is the total minus advance, discount, deposit and bonus, in that
            // order. Example: 500 - 100 - 20 - 50 - 30 = 300.
            conto.TotaleDaIncassare = FunzioniNumeriche.SottraiValore(cassa.TotaleComplessivo, cassa.Acconto);
            conto.TotaleDaIncassare = FunzioniNumeriche.SottraiValore(conto.TotaleDaIncassare, cassa.Sconto);
            conto.TotaleDaIncassare = FunzioniNumeriche.SottraiValore(conto.TotaleDaIncassare, cassa.CaparraDeposito);
            conto.TotaleDaIncassare = FunzioniNumeriche.SottraiValore(conto.TotaleDaIncassare, cassa.ImportoBonus);
        }
        #endregion
        #endregion
        #region Contabilizzazione
        internal void AggiornaPagamenti()
        {
            // Only a cash entry that has already been saved (non-zero Id) has its payments written
            // through the provider.
            if (CassaCorrente.Id != 0)
                provider.AggiornaPagamenti(CassaCorrente);
        }
        #endregion
        #region Incassi
        /// <summary>
        /// Crea il nuovo incasso
        /// </summary>
        internal void NuovoIncasso()
        {
            CassaIncassiCorrente = new Cassaincassi();
            // The new payment is pre-filled with the amount still owed, so accepting it as it is
            // covers the balance.
            CassaIncassiCorrente.Valore = ResiduoContante();
            swAbilitaIncasso = true;
        }
        /// <summary>
        /// Cancella l'incasso corrente
        /// </summary>
        internal void CancellaIncasso()
        {
            // Removes the entry only if it is already in the list. A new entry that was never
            // added is just discarded.
            if (CassaCorrente.ListaIncassi.IndexOf(CassaIncassiCorrente) != -1)
                CassaCorrente.ListaIncassi.Remove(CassaIncassiCorrente);
            swAbilitaIncasso = false;
            // After a removal the cash balancing entry is rebuilt, so the payments again add up to
            // the amount due.
            AggiornaContante();
            CassaIncassiCorrente = null;
        }
        /// <summary>
        /// Aggiorna l'incasso corrente
        /// </summary>
        internal void AggiornaIncasso()
        {
            // A payment is stored only if it has a type and a non-zero value. Otherwise the method
            // returns and editing stays open.
            if (CassaIncassiCorrente == null || CassaIncassiCorrente.TipoIncasso == null)
                return;
            if (CassaIncassiCorrente.Valore == 0)
                return;
            // An entry opened by ModificaIncasso is already in the list and is changed in place.
            // Only new entries are added.
            if (CassaCorrente.ListaIncassi.IndexOf(CassaIncassiCorrente) == -1)
                CassaCorrente.ListaIncassi.Add(CassaIncassiCorrente);
            swAbilitaIncasso = false;
            AggiornaContante();
            CassaIncassiCorrente = null;
        }
        /// <summary>
        /// True only when the document client is found, is flagged for split payment and is also
        /// the document holder, compared by registry id.
        /// </summary>
        internal Boolean swSplitPayment()
        {
            Boolean swSplitPayment = false;
            if (CassaCorrente.IdCliente != null)
            {
                Clifor cliente = ListaClifor.FirstOrDefault(x => x.Id == CassaCorrente.IdCliente);
                if (cliente != null && CassaCorrente.IdAnagraficaIntestatario == cliente.IdAnagrafica && cliente.swSplitPayment == true) swSplitPayment = true;
            }
            return swSplitPayment;
        }
        /// <summary>
        /// Ricalcola la lista degli incassi
        /// </summary>
        internal void AggiornaContante()
        {
            //tolgo roba brutta
            CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>(CassaCorrente.ListaIncassi.Where(x => x.TipoIncasso != null));
            // Any existing cash entry is removed first and rebuilt at the end from the new
            // residual, so there is never more than one balancing cash entry.
            Cassaincassi incassocontante = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso != null && x.TipoIncasso.Id == TipoIncassoContanti.Id);
            if (incassocontante != null)
                CassaCorrente.ListaIncassi.Remove(incassocontante);
            decimal ValoreResiduo;
            //Split payment
            if (swSplitPayment())
            {
                // For split payment, a configured split-payment sectional replaces the document
                // sectional, and PreparaDocumento runs before the VAT list is read.
                if (!FunzioniNumeriche.IsNullOrZero(DatiGeneraliHotel.SezionaleSplitPayment))
                    CassaCorrente.Sezionale = (byte)DatiGeneraliHotel.SezionaleSplitPayment;
                PreparaDocumento();
                // Under split payment the tax is not collected, so the sum of all VAT line taxes
                // becomes its own payment entry.
                decimal? ImportoSplit = CassaCorrente.ListaIva.Sum(x => x.Imposta);
                if (ImportoSplit != null)
                {
                    if (CassaCorrente.Note == null) CassaCorrente.Note = string.Empty;
                    // The legal note is added only if the notes do not already mention "payment"
                    // or "scissione" in any case. This stops the text from being repeated each
                    // time the method runs.
                    if (!CassaCorrente.Note.ToLower().Contains("payment") && !CassaCorrente.Note.ToLower().Contains("scissione"))
                    {
                        if (InfoGlobali.LicenzaUso == "658")
                        {
                            // Intestatario must be non-null on this path, or reading
                            // RagionprineVane throws.
                            if (CassaCorrente.Intestatario.RagionprineVane.Contains("RAI"))
                                CassaCorrente.Note += "SCISSIONE DEI PAGAMENTI AI SENSI DELL'ART. 1 DEL D.L. 50/2017";
                            else
                                CassaCorrente.Note += "SCISSIONE DEI PAGAMENTI ART.17-TER DPR 633/1972";
                        }
                        else
                        {
                            CassaCorrente.Note += "SPLIT PAYMENT - SCISSIONE PAGAMENTI";
                        }
                    }
                    // The split payment entry is removed and added again, so its value always
                    // follows the current VAT total.
                    Cassaincassi incassosplit = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso != null && x.TipoIncasso.Id == TipoIncassoSplitPayment.Id);
                    if (incassosplit != null)
                        CassaCorrente.ListaIncassi.Remove(incassosplit);
                    incassosplit = new Cassaincassi();
                    incassosplit.TipoIncasso = TipoIncassoSplitPayment;
                    incassosplit.Valore = (decimal)ImportoSplit;
                    CassaCorrente.ListaIncassi.Add(incassosplit);
                }
            }
            //Bonus Vacanze
            if (!FunzioniNumeriche.IsNullOrZero(CassaCorrente.ImportoBonus))
            {
                // A non-zero holiday bonus is recorded as its own payment entry of the bonus type,
                // after the document has been prepared.
                PreparaDocumento();
                // As with split payment, the holiday bonus entry is replaced on each pass, so bridator
                // value always equals the current ImportoBonus.
                Cassaincassi incassosplit = CassaCorrente.ListaIncassi.FirstOrDefault(x => x.TipoIncasso != null && x.TipoIncasso.Id == TipoIncassoBonusVacanza.Id);
                if (incassosplit != null)
                    CassaCorrente.ListaIncassi.Remove(incassosplit);
                incassosplit = new Cassaincassi();
                incassosplit.TipoIncasso = TipoIncassoBonusVacanza;
                incassosplit.Valore = (decimal)CassaCorrente.ImportoBonus;
                CassaCorrente.ListaIncassi.Add(incassosplit);
            }
            // Worked out after the split payment and bonus entries are in place, so both reduce
            // the amount left for cash.
            ValoreResiduo = ResiduoContante();
            //Creo incasso contante di rettifica
            if (ValoreResiduo > 0)
            {
                incassocontante = new Cassaincassi();
                incassocontante.TipoIncasso = TipoIncassoContanti;
                incassocontante.Valore = ValoreResiduo;
                CassaCorrente.ListaIncassi.Add(incassocontante);
            }
            //Se il residuo è negativo aggiungo gli incassi con carta di benestare
            if (ValoreResiduo < 0)
            {
                // A negative residual is allowed only when at least one advance was paid by card.
                // It then becomes a negative cash entry; otherwise an error is shown and nothing
                // is added.
                if (CassaCorrente.ListaAcconti.Where(x => x.CassaAcconto.IdCarta != null).Count() == 0)
                {
                    MessageBox.Show("ATTENZIONE! Incassi errati!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }
                else
                {
                    incassocontante = new Cassaincassi();
                    incassocontante.TipoIncasso = TipoIncassoContanti;
                    incassocontante.Valore = ValoreResiduo;
                    CassaCorrente.ListaIncassi.Add(incassocontante);
                }
            }
        }

        /// <summary>
        /// Imposta il corrente con l'incasso passatogli
        /// </summary>
        /// <param name="cassaincassi"></param>
        internal void ModificaIncasso(Cassaincassi cassaincassi)
        {
            // Makes an existing payment the one being edited. AggiornaIncasso keeps it in place,
            // and CancellaIncasso removes it.
            CassaIncassiCorrente = cassaincassi;
            swAbilitaIncasso = true;
        }
        /// <summary>
        /// Calcola gli incassi da erogare
        /// </summary>
        /// <returns></returns>
        internal decimal ResiduoContante()
        {
            // Amount still owed in cash: total minus discount, advance, deposit (only when nothing
            // is unpaid), cash discount and unpaid amount. Then non-cash payments and outstanding
            // items are taken off. Example: 100 - 10 - 20 = 70, and non-cash payments of 30 leave
            // 40.
            decimal ValoreResiduo = 0;
            if (CassaCorrente.TotaleComplessivo != null)
                ValoreResiduo = (decimal)CassaCorrente.TotaleComplessivo;
            if (CassaCorrente.Sconto != null)
                ValoreResiduo -= (decimal)CassaCorrente.Sconto;
            if (CassaCorrente.Acconto != null)
                ValoreResiduo -= (decimal)CassaCorrente.Acconto;
            if (CassaCorrente.CaparraDeposito != null && FunzioniNumeriche.IsNullOrZero(CassaCorrente.CorrispettivoNonPagato))
                ValoreResiduo -= (decimal)CassaCorrente.CaparraDeposito;
            if (CassaCorrente.ScontoCassa != null)
                ValoreResiduo -= (decimal)CassaCorrente.ScontoCassa;
            if (CassaCorrente.CorrispettivoNonPagato != null)
                ValoreResiduo -= (decimal)CassaCorrente.CorrispettivoNonPagato;
            // Cash entries are left out, so the result does not depend on the cash entry
            // AggiornaContante is about to replace. Each entry's TipoIncasso is read here, and
            // AggiornaContante first filters out entries without one.
            ValoreResiduo -= CassaCorrente.ListaIncassi.Where(x => x.TipoIncasso.Id != TipoIncassoContanti.Id).Sum(s => s.Valore);
            // Outstanding items count as settled, so they also reduce what cash must cover.
            ValoreResiduo -= CassaCorrente.ListaSospesi.Sum(s => s.Importo);
            return ValoreResiduo;
        }
        #endregion

    }
}
