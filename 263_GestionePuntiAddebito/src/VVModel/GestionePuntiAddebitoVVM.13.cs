/*
 * Builds the printable bill pages (ContiHotel) for a restaurant table, runs the choice of payment
 * types, and splits a table's ordered lines onto a separate bill.
 * TavoliContoStampaCreaDocumentoDettaglio writes each item into numbered row properties by
 * reflection, using the shared RigoContoDettaglio counter. When a page fills, it stores the page
 * in ListaConti and starts a new one whose header comes from
 * TavoliContoStampaCreaDocumentoIntesta, while it sums taxable amounts per VAT code in
 * CassaCorrente.ListaIva. The payment methods rebuild CassaCorrente.ListaIncassi so the lines
 * cover NettoAPagare. The split methods move quantities between ListaDividiContoTutto and
 * ListaDividiContoDettaglio, recompute both totals, and persist the split lines through provider.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;
using System.Linq;
using System.Windows.Controls;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestionePuntiAddebito.BusinessLogic;
using GestionePuntiAddebito.DataAccess;
using GestionePuntiAddebito.Model;
using Libreria;
using Controlli;
using System.Windows.Threading;
using LibreriaHotel.DataAccess;
using LibreriaModelStampe.Model;
using Libreria.CasseUSB;
using LibreriaStampe.ClassiStampe;
using GestionePuntiAddebito.VVModel;

namespace GestionePuntiAddebito.VVModel
{
    /// <summary>
    /// Classe ViewModel per la CashIn
    /// </summary>
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        #region Metodi

        /// <summary>
        /// Crea il ciontenuto del documento intestazione
        /// </summary>
        private void TavoliContoStampaCreaDocumentoIntesta(ContiHotel conto, ParametriConto parametri)
        {
            conto.Note1 = "Tavolo ";
            // Note1 stays just "Tavolo " when the current table's point is not found in
            // ListaPuntiAddebito; otherwise the point's Codice is appended, giving "Tavolo " plus
            // that code.
            Puntiaddebito punto = ListaPuntiAddebito.FirstOrDefault(z => z.Id == ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPuntiAddebito);
            if (punto != null)
                conto.Note1 += punto.Codice;
            // A null or zero discount leaves Note2 untouched; a discount of 10 gives "Sconto a voi
            // riservato 10%", with the number formatted by the current culture.
            if(!ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.IsNullOrZero())
                conto.Note2 = "Sconto a voi riservato " + ParametriGestioneCorrente.CassaCorrente.ScontoPercentuale.Value.ToString() + "%";
            if (!string.IsNullOrEmpty(ParametriGestioneCorrente.CassaCorrente.NotaAggiuntiva))
                conto.Note3 = ParametriGestioneCorrente.CassaCorrente.NotaAggiuntiva;

            conto.Sezionale = (int)ParametriGestioneCorrente.CassaCorrente.Sezionale;
            conto.TipoDocumento = ParametriGestioneCorrente.CassaCorrente.TipoDocumento;
            conto.NumeroDocumento = ParametriGestioneCorrente.CassaCorrente.NumeroDocumento;
            conto.DataDocumento = ParametriGestioneCorrente.CassaCorrente.DataDocumento;
            // Without parametri the heading text and the ruling and amount visibility flags keep
            // whatever the ContiHotel already holds.
            if (parametri != null)
            {
                conto.IntestazioneDocumento = parametri.IntestazioneDocumento;
                conto.VisibilitaFincatura = parametri.VisibilitaFincatura;
                conto.VisibilitaImporti = parametri.VisibilitaImporti;
            }
            if (ParametriGestioneCorrente.CassaCorrente.Intestatario != null)
            {
                // A bill holder with Id 0 is stored first through PutAnagrafica and the returned
                // Id is written back, so the reload below and IdAnagraficaIntestatario always
                // refer to a stored record.
                if (ParametriGestioneCorrente.CassaCorrente.Intestatario.Id == 0)
                    ParametriGestioneCorrente.CassaCorrente.Intestatario.Id = GestioneAnagraficaProvider.PutAnagrafica(ParametriGestioneCorrente.CassaCorrente.Intestatario).Id;
                Anagrafica intestatario = GestioneAnagraficaProvider.GetAnagrafica(ParametriGestioneCorrente.CassaCorrente.Intestatario.Id);
                if (intestatario != null)
                {
                    conto.Intestazione1 = intestatario.RagionprineVane;
                    conto.Intestazione2 = intestatario.IndirizzoLegaleCompleto;
                    conto.Intestazione3 = GestioneAnagrafica.Varie.DescrizioneComuneCompleta(intestatario.CapLegale, intestatario.ComuneLegale, intestatario.LocalitaLegale);

                    // Intestazione4 is built from the tax code and the VAT number: with both
                    // present the VAT text follows the tax code text directly, and with only a VAT
                    // number it is just "P.IVA " plus the number, because concatenating a null
                    // string yields the other operand.
                    if (!string.IsNullOrEmpty(intestatario.CodiceFiscale))
                    {
                        conto.CodiceFiscale = intestatario.CodiceFiscale;
                        conto.Intestazione4 = "C.F. " + intestatario.CodiceFiscale;
                    }
                    if (!string.IsNullOrEmpty(intestatario.PartitaIva))
                    {
                        conto.PartitaIVA = intestatario.PartitaIva;
                        conto.Intestazione4 = conto.Intestazione4 + "P.IVA " + intestatario.PartitaIva;
                    }
                    // The cash record keeps the reloaded holder's Id, so later steps can refer to
                    // the same registry entry.
                    ParametriGestioneCorrente.CassaCorrente.IdAnagraficaIntestatario = intestatario.Id;
                }
            }
        }

        /// <summary>
        /// Crea il contenuto del documento fiscale
        /// </summary>
        private void TavoliContoStampaCreaDocumentoDettaglio(ref ContiHotel conto, ParametriConto parametri, string descrizionerigo, decimal? quantita, decimal? valoreunitario, string codiceiva)
        {
            #region Controlli iniziali e portata/conto dati
            // RigoContoDettaglio counts the rows already used on the current page, and rows 1 to
            // ContoNumeroRighe can all be filled. Reaching that count means the page is full, so
            // it is stored in ListaConti and a fresh page with the same header replaces it. conto
            // is passed by ref so the caller continues on the new page.
            if (RigoContoDettaglio == ParametriGestioneCorrente.DGRistoCorrente.ContoNumeroRighe)
            {
                ListaConti.Add(conto);
                conto = new ContiHotel();
                TavoliContoStampaCreaDocumentoIntesta(conto, parametri);
                RigoContoDettaglio = 0;
            }

            int divisionecaratteri = 0;
            bool swstampaquantita = true;
            if (!ParametriGestioneCorrente.DGRistoCorrente.ContoNumeroCaratteriDescrizione.IsNullOrZero())
            {
                // The usable width is one less than ContoNumeroCaratteriDescrizione; a null or
                // zero setting leaves divisionecaratteri at 0 and switches off wrapping, so any
                // length goes on one row.
                divisionecaratteri = (int)ParametriGestioneCorrente.DGRistoCorrente.ContoNumeroCaratteriDescrizione - 1;
            }
            if (divisionecaratteri > 0)
            {
                // Descriptions longer than ContoNumeroCaratteriDescrizione minus one are cut into
                // chunks, each taking bridator own row. With a limit of 21, a 45-character text fills
                // two rows of 20 and leaves 5 characters for the priced row.
                while (descrizionerigo.Length > divisionecaratteri)
                {
                    // Each continuation chunk takes the next row. On a page break inside the loop
                    // the counter is set to 1, not 0, because the chunk is written immediately at
                    // row 1 without a further increment.
                    RigoContoDettaglio++;
                    if (RigoContoDettaglio == ParametriGestioneCorrente.DGRistoCorrente.ContoNumeroRighe)
                    {
                        ListaConti.Add(conto);
                        conto = new ContiHotel();
                        TavoliContoStampaCreaDocumentoIntesta(conto, parametri);
                        RigoContoDettaglio = 1;//nel nuovo se è previsto saranno ancora caricati il totali e pagamenti
                    }

                    string riga = descrizionerigo.Substring(0, divisionecaratteri);
                    // Row properties are looked up by name with a two-digit suffix, e.g. row 3
                    // sets Descrizione03. GetProperty returns null for a missing name and SetValue
                    // then throws, so ContoNumeroRighe must not exceed the numbered properties
                    // ContiHotel declares.
                    conto.GetType().GetProperty("Descrizione" + RigoContoDettaglio.ToString("00")).SetValue(conto, riga, null);
                    conto.GetType().GetProperty("DescrizioneTesto" + RigoContoDettaglio.ToString("00")).SetValue(conto, riga, null);
                    // Only the first row of an item gets its quantity; swstampaquantita turns
                    // false after the first chunk, so the continuation rows and the final priced
                    // row of a wrapped item carry none.
                    if (swstampaquantita)
                    {
                        conto.GetType().GetProperty("Quantita" + RigoContoDettaglio.ToString("00")).SetValue(conto, quantita, null);
                    }
                    conto.GetType().GetProperty("CodiceIva" + RigoContoDettaglio.ToString("00")).SetValue(conto, codiceiva, null);

                    // Drops the chunk just written, so the loop stops once the remainder fits
                    // within divisionecaratteri characters.
                    descrizionerigo = descrizionerigo.Substring(divisionecaratteri, descrizionerigo.Length - divisionecaratteri);
                    swstampaquantita = false;
                }
            }

            // The priced row takes the next number without a page check here; it can land on row
            // ContoNumeroRighe, and the following call breaks the page at its start.
            RigoContoDettaglio++;

            // Null quantity or price count as zero, so importorigo is always defined; for example
            // 2 × 3.50 gives 7.00.
            quantita ??= 0;
            valoreunitario ??= 0;
            string codiceriga = string.Empty;
            decimal importorigo = valoreunitario.Value * quantita.Value;

            // Descrizione holds a fixed-width line: text padded to 30 (longer text is not cut),
            // quantity right-aligned in 10, and unit price right-aligned in 12 unless Addebito is
            // "A". For example 2 becomes "2.00", then "2,00", then left-padded to 10 characters.
            codiceriga += descrizionerigo.PadRight(30);
            codiceriga += quantita.Value.ToString("###0.00").Replace('.', ',').PadLeft(10);
            if (ParametriGestioneCorrente.CassaCorrente.Addebito != "A")
                codiceriga += valoreunitario.Value.ToString("#####0.00").Replace('.', ',').PadLeft(12);

            conto.GetType().GetProperty("Descrizione" + RigoContoDettaglio.ToString("00")).SetValue(conto, codiceriga, null);

            conto.GetType().GetProperty("Importo" + RigoContoDettaglio.ToString("00")).SetValue(conto, importorigo, null);

            // DescrizioneTesto receives only the remaining plain text, unlike Descrizione above,
            // which carries the padded quantity and price columns.
            conto.GetType().GetProperty("DescrizioneTesto" + RigoContoDettaglio.ToString("00")).SetValue(conto, descrizionerigo, null);
            if (swstampaquantita)
            {
                conto.GetType().GetProperty("Quantita" + RigoContoDettaglio.ToString("00")).SetValue(conto, quantita, null);
            }
            conto.GetType().GetProperty("CodiceIva" + RigoContoDettaglio.ToString("00")).SetValue(conto, codiceiva, null);
            conto.GetType().GetProperty("Valore" + RigoContoDettaglio.ToString("00")).SetValue(conto, valoreunitario, null);

            // Zero-value rows add nothing to the VAT summary. First throws if codiceiva is missing
            // from ListaCodiciIva, so every non-zero row needs a known code. A Cassaiva entry is
            // created on the first use of each code and then accumulates Imponibile.
            if (!importorigo.IsNullOrZero())
            {
                Codiciiva codiva = ListaCodiciIva.First(x => x.Codice == codiceiva);
                Cassaiva ivariga = ParametriGestioneCorrente.CassaCorrente.ListaIva.FirstOrDefault(x => x.CodiceIva == codiceiva);
                if (ivariga == null)
                {
                    ivariga = new Cassaiva();
                    ivariga.CodiceIva = codiceiva;
                    ivariga.Codiva = codiva;
                    ParametriGestioneCorrente.CassaCorrente.ListaIva.Add(ivariga);
                }
                ivariga.Imponibile += importorigo;
                // The till department is written to the row only when the VAT code defines a
                // non-null, non-zero RepartoRegistratoreCassa.
                if (!codiva.RepartoRegistratoreCassa.IsNullOrZero())
                {
                    conto.GetType().GetProperty("RepartoRC" + RigoContoDettaglio.ToString("00")).SetValue(conto, codiva.RepartoRegistratoreCassa.Value, null);
                }
            }

            // The total builds up per page: after a page break the new bill starts from bridator own
            // zero, while ListaIva keeps summing across all pages.
            conto.TotaleComplessivo = conto.TotaleComplessivo + importorigo;
            #endregion
        }

        /// <summary>
        /// Aggiunge un addebito nel caso si scegliesse servizio coperto
        /// </summary>
        /// <param name="addebito"></param>
        /// <param name="idservizio"></param>
        /// <param name="quantita"></param>
        /// <param name="valore"></param>
        private void AggiungiAddebitoCopertoServizio(Addebiti addebito, int idservizio, int quantita, decimal valore)
        {
            // Fills an existing charge in memory as type "C" for the given service. Charge date
            // and service date both take the working date, while the registration time is the
            // current clock. Nothing is saved here.
            addebito.Addebito = "C";
            addebito.IdServizi = idservizio;
            addebito.IdReparto = RisorsaRepartoCorrente;
            addebito.IdGestionePuntiAddebito = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id;
            addebito.Utente = InfoGlobali.CodiceUtente;
            addebito.DataOraRegistrazione = DateTime.Now;
            addebito.DataAddebito = ParametriGestioneCorrente.DataLavoro;
            addebito.DataErogazione = ParametriGestioneCorrente.DataLavoro;
            addebito.Quantita = (decimal)quantita;
            addebito.Valore = valore;
        }

        /// <summary>
        /// Aggiunge la riga di dettaglio alla cassallotment e calcola la somma
        /// </summary>
        /// <param name="idservizio"></param>
        /// <param name="descrizioneservizio"></param>
        /// <param name="valore"></param>
        private void AggiungiCassaDettaglio(int idservizio, string descrizioneservizio, decimal valore, int quantita, string codiceiva, decimal? scontoevidenziato)
        {
            // The line value is Quantita × ValoreUnitario, for example 3 × 2.50 = 7.50. A discount
            // is not subtracted from it; when non-null and non-zero it is only recorded in both
            // Sconto and ScontoEvidenziato.
            Cassadettaglio dettaglio = new Cassadettaglio()
            {
                Descrizione = descrizioneservizio,
                IdServizi = idservizio,
                IdReparto = RisorsaRepartoCorrente,
                ValoreUnitario = valore,
                CodiceIva = codiceiva,
                Quantita = quantita
            };
            dettaglio.Valore = dettaglio.Quantita * dettaglio.ValoreUnitario;
            if (!scontoevidenziato.IsNullOrZero())
            {
                dettaglio.Sconto = scontoevidenziato;
                dettaglio.ScontoEvidenziato = dettaglio.Sconto;
            }
            ParametriGestioneCorrente.CassaCorrente.ListaDettaglio.Add(dettaglio);
        }

        /// <summary>
        /// Note aggiuntive del conto
        /// </summary>
        private void TavoliContoNote()
        {
            string description = ParametriGestioneCorrente.CassaCorrente.NotaAggiuntiva;
            // The box opens pre-filled with the current note; when DialogResult is false the old
            // note is kept unchanged.
            InputBox input = new InputBox("Note conto ", description, TipoTexbox.Stringa, 100);
            input.ShowDialog();
            if (input.DialogResult == false)
                return;
            ParametriGestioneCorrente.CassaCorrente.NotaAggiuntiva = input.Valore.ToString();
        }

        /// <summary>
        /// Scelta dei tipi di incasso
        /// </summary>
        private void TavoliContoTipiIncasso()
        {
            // Entering the payment page discards every payment line already entered, so payment
            // always restarts from the full NettoAPagare.
            ParametriGestioneCorrente.CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
            CassaIncassoCorrente = null;
            TipoIncassoCorrente = null;
            InfoPage.VediPage<UCGestionePuntiAddebitoTavoliTipiIncasso>(ListaUC, this);
        }

        /// <summary>
        /// Conferma disochilitata in caso di TipoIncassoCorrente=null
        /// </summary>
        /// <returns></returns>
        private bool CanTavoliContoTipiIncassoConferma()
        {
            // Guard for the confirm command: a payment type must be selected first.
            return TipoIncassoCorrente != null;
        }

        /// <summary>
        /// Conferma del tipo di incasso
        /// </summary>
        private void TavoliContoTipiIncassoConferma()
        {
            // The new payment line is given whatever is still unpaid. With NettoAPagare 50 and a
            // card line of 30 already present it gets 20; once the bill is covered further lines
            // get 0. Clearing TipoIncassoCorrente afterwards disables confirm until another type
            // is picked.
            Tipiincassi tipo = TipoIncassoCorrente.Clone() as Tipiincassi;
            CassaIncassoCorrente = new Cassaincassi();
            CassaIncassoCorrente.IdTipoIncasso = tipo.Id;
            CassaIncassoCorrente.Descrizione = tipo.Descrizione;
            decimal valore = (decimal)ParametriGestioneCorrente.CassaCorrente.NettoAPagare;
            if (ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Count() > 0)
                valore -= ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Sum(z => z.Valore);
            CassaIncassoCorrente.Valore = valore;
            ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Add(CassaIncassoCorrente);
            TipoIncassoCorrente = null;
        }

        /// <summary>
        /// Se è rimasto qualcosa da incassare si scorpora e si incassa con i contanti
        /// </summary>
        private void TavoliContoTipiIncassoEsci()
        {
            decimal doincassare = (decimal)ParametriGestioneCorrente.CassaCorrente.NettoAPagare;
            // On leaving, any gap between NettoAPagare and the sum of payment lines is booked as
            // cash, using the first type flagged swContanti. With net 50 and lines totalling 30
            // the cash line is 20; if the lines exceed the net, the cash line comes out negative.
            // If no cash type exists nothing is added, and Esci(1) runs in every case.
            if (ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Sum(z => z.Valore) != doincassare)
            {
                doincassare -= ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Sum(z => z.Valore);
                Tipiincassi tipocontantiincasso = ListaTipiIncassi.FirstOrDefault(z => z.swContanti == true);
                if (tipocontantiincasso != null)
                {
                    Cassaincassi incassocontanti = new Cassaincassi();
                    incassocontanti.IdTipoIncasso = tipocontantiincasso.Id;
                    incassocontanti.Descrizione = tipocontantiincasso.Descrizione;
                    incassocontanti.Valore = doincassare;
                    ParametriGestioneCorrente.CassaCorrente.ListaIncassi.Add(incassocontanti);
                }
            }
            Esci(1);
        }

        /// <summary>
        /// Carica tutto l'ordinato
        /// </summary>
        /// <param name="quantita"></param>
        internal void CaricaOrdinatoDettaglioDividiConto(decimal quantita)
        {
            // Both totals are rebuilt from zero on each call, so they always reflect the two lists
            // after the move.
            ParametriGestioneCorrente.TotaleOrdinato = 0;
            ParametriGestioneCorrente.TotaleDividiConto = 0;

            // Moves up to quantita units of the selected line from the full list to the split
            // list, matching lines by Id. A new split entry copies every property and keeps the
            // copied full quantity when quantita exceeds what is available. For example, moving 2
            // of 3 leaves 1 behind, and moving 5 of 3 moves all 3.
            Addebiti existdetail = ListaDividiContoDettaglio.FirstOrDefault(z => z.Id == DividiContoDettaglioCorrente.Id);
            if (existdetail == null)
            {
                Addebiti newpaiddetail = new Addebiti();
                GestioneDB.CopiaProprieta(DividiContoDettaglioCorrente, newpaiddetail);
                if (DividiContoDettaglioCorrente.Quantita >= quantita)
                    newpaiddetail.Quantita = quantita;
                ListaDividiContoDettaglio.Add(newpaiddetail);
            }
            else
            {
                if (DividiContoDettaglioCorrente.Quantita >= quantita)
                    existdetail.Quantita += quantita;
                else
                    existdetail.Quantita += DividiContoDettaglioCorrente.Quantita;
            }

            // The same capped amount is subtracted, so a request larger than the available
            // quantity brings the line to exactly 0.
            if (DividiContoDettaglioCorrente.Quantita >= quantita)
                DividiContoDettaglioCorrente.Quantita = DividiContoDettaglioCorrente.Quantita - quantita;
            else
                DividiContoDettaglioCorrente.Quantita = DividiContoDettaglioCorrente.Quantita - DividiContoDettaglioCorrente.Quantita;

            // An exhausted line leaves the full list and is no longer counted in TotaleOrdinato.
            if (DividiContoDettaglioCorrente.Quantita == 0)
                ListaDividiContoTutto.Remove(DividiContoDettaglioCorrente);

            foreach (var detail in ListaDividiContoTutto)
                ParametriGestioneCorrente.TotaleOrdinato = ParametriGestioneCorrente.TotaleOrdinato + detail.Quantita * detail.Valore;
            foreach (var detail in ListaDividiContoDettaglio)
                ParametriGestioneCorrente.TotaleDividiConto = ParametriGestioneCorrente.TotaleDividiConto + detail.Quantita * detail.Valore;
        }

        /// <summary>
        /// Ricarica tutto l'ordinato
        /// </summary>
        /// <param name="addebitoripassato"></param>
        internal void RicaricaOrdinatoDettaglioDividiConto(Addebiti addebitoripassato)
        {
            ParametriGestioneCorrente.TotaleOrdinato = 0;
            ParametriGestioneCorrente.TotaleDividiConto = 0;

            // Returns the whole split line to the full list, adding its quantity to the entry with
            // the same Id or to a property copy when none exists. The split entry's quantity then
            // drops to 0 and it is removed from ListaDividiContoDettaglio.
            Addebiti existdetail = ListaDividiContoTutto.FirstOrDefault(z => z.Id == addebitoripassato.Id);
            if (existdetail == null)
            {
                Addebiti newpaiddetail = new Addebiti();
                GestioneDB.CopiaProprieta(addebitoripassato, newpaiddetail);
                ListaDividiContoTutto.Add(newpaiddetail);
            }
            else
            {
                existdetail.Quantita += addebitoripassato.Quantita;
            }

            // Moving a line back always returns bridator full quantity, so it always leaves the split
            // list.
            addebitoripassato.Quantita = addebitoripassato.Quantita - addebitoripassato.Quantita;

            if (addebitoripassato.Quantita == 0)
                ListaDividiContoDettaglio.Remove(addebitoripassato);

            foreach (var detail in ListaDividiContoTutto)
                ParametriGestioneCorrente.TotaleOrdinato = ParametriGestioneCorrente.TotaleOrdinato + detail.Quantita * detail.Valore;
            foreach (var detail in ListaDividiContoDettaglio)
                ParametriGestioneCorrente.TotaleDividiConto = ParametriGestioneCorrente.TotaleDividiConto + detail.Quantita * detail.Valore;
        }

        /// <summary>
        /// Abilita il dividi conto fra conti se ci sono righe da dividere
        /// </summary>
        private bool CanTavoliDividiContoConto()
        {
            // Splitting is enabled only when at least one line has been moved to the split list.
            return ListaDividiContoDettaglio.Count() > 0;
        }

        /// <summary>
        /// Dividi conto fra conti, se presente il cuopero toglie la quantità dai coperti a tavolo e su un nuovo conto aggiunge un coperto con la quantità del totale in solo coperto
        /// </summary>
        private void TavoliDividiContoConto()
        {
            // Works on a copy of the current table: when the split holds the cover line, its
            // quantity is subtracted from the covers and the copy is saved, e.g. 6 covers with 2
            // moved leaves 4.
            GestionePuntiAddebito.Model.GestionePuntiAddebito tavolo = new Model.GestionePuntiAddebito();
            GestioneDB.CopiaProprieta(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente, tavolo);
            // The cover charge line is recognised by bridator description "COPERTO" together with
            // IdServizi 0; bridator quantity is taken from the original table's covers.
            GestionePuntiAddebito.Model.Addebiti addebitocoperto = ListaDividiContoDettaglio.FirstOrDefault(x => x.DescrizioneServizio == "COPERTO" && x.IdServizi == 0);
            if (addebitocoperto != null)
            {
                tavolo.Coperti = tavolo.Coperti - (int)addebitocoperto.Quantita;
                provider.AggiornaGestionePuntiAddebito(tavolo);
            }
            // While lines remain on the original bill, the current table record gets Id 0 and the
            // split's cover count before it is saved, and the split lines are then attached using
            // that record's Id as it stands after the save.
            if (ListaDividiContoTutto.Count() != 0)
            {
                ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id = 0;
                if (addebitocoperto != null)
                    ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti = (int)addebitocoperto.Quantita;
                provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
                provider.AggiornaAddebitoDividiConto(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id, ListaDividiContoDettaglio);
            }
            // With nothing left on the original bill, Esci(1) is called, but the method still goes
            // on to reset the split state and show the bill.
            if (ListaDividiContoTutto.Count() == 0)
                Esci(1);

            // The split list and total are cleared, then the mode is switched to Conto with
            // editing and exit enabled and confirm and collect hidden. Conto() runs in that mode,
            // and the split mode is restored only after it returns.
            ListaDividiContoDettaglio = new ObservableCollection<Addebiti>();
            ParametriGestioneCorrente.TotaleDividiConto = 0;
            ParametriGestioneCorrente.RistoranteTipoScelta = TipoSceltaRistorante.Conto;
            ParametriGestioneCorrente.swModificaConto = true;
            ParametriGestioneCorrente.swEsciConto = true;
            ParametriGestioneCorrente.swContoConferma = System.Windows.Visibility.Hidden;
            ParametriGestioneCorrente.swContoIncassa = System.Windows.Visibility.Hidden;
            Conto();
            ParametriGestioneCorrente.RistoranteTipoScelta = TipoSceltaRistorante.DividiConto;
        }

        /// <summary>
        /// Addebita dall'ordinato il dividi conto
        /// </summary>
        private void TavoliDividiContoAddebito()
        {
            // The charge is posted only if the room choice is confirmed and the current table
            // carries a non-null, non-zero IdPrenotazioniComponenti; otherwise nothing changes.
            WSceltaCamera scelta = new WSceltaCamera(this);
            scelta.ShowDialog();

            if (scelta.DialogResult == false)
                return;

            if (!ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti.IsNullOrZero())
            {
                GestionePuntiAddebito.Model.GestionePuntiAddebito tavolo = new Model.GestionePuntiAddebito();
                GestioneDB.CopiaProprieta(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente, tavolo);
                GestionePuntiAddebito.Model.Addebiti addebitocoperto = ListaDividiContoDettaglio.FirstOrDefault(x => x.DescrizioneServizio == "COPERTO" && x.IdServizi == 0);
                if (addebitocoperto != null)
                {
                    tavolo.Coperti = tavolo.Coperti - (int)addebitocoperto.Quantita;
                    provider.AggiornaGestionePuntiAddebito(tavolo);
                }
                if (ListaDividiContoTutto.Count() != 0)
                {
                    ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id = 0;
                    if (addebitocoperto != null)
                        ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti = (int)addebitocoperto.Quantita;
                    provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
                    provider.AggiornaAddebitoDividiConto(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id, ListaDividiContoDettaglio);
                }

                if (ListaDividiContoTutto.Count() == 0)
                    Esci(1);

                ListaDividiContoDettaglio = new ObservableCollection<Addebiti>();
                ParametriGestioneCorrente.TotaleDividiConto = 0;
                ParametriGestioneCorrente.RistoranteTipoScelta = TipoSceltaRistorante.Conto;
                ParametriGestioneCorrente.swModificaConto = true;
                ParametriGestioneCorrente.swEsciConto = true;
                ParametriGestioneCorrente.swContoConferma = System.Windows.Visibility.Hidden;
                ParametriGestioneCorrente.swContoIncassa = System.Windows.Visibility.Hidden;
                // Same cover and record handling as the bill split above, but instead of showing
                // the bill on screen it prints it through TavoliContoStampa with "Addebito".
                TavoliContoStampa("Addebito");
                ParametriGestioneCorrente.RistoranteTipoScelta = TipoSceltaRistorante.DividiConto;
            }
        }

        /// <summary>
        /// Salva lo split del conto
        /// </summary>
        private void TavoliDividiContoSalva()
        {
            // The split is saved as a new table record only while lines remain on the original
            // bill. The copy gets Id 0 and takes its covers from the split cover line, or 0 when
            // there is none, and the original loses those covers. The split lines are attached to
            // the new record's Id as it stands after its save.
            if (ListaDividiContoTutto.Count() != 0)
            {
                GestionePuntiAddebito.Model.GestionePuntiAddebito nuovotavolo = new GestionePuntiAddebito.Model.GestionePuntiAddebito();
                GestioneDB.CopiaProprieta(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente, nuovotavolo);
                nuovotavolo.Id = 0;
                nuovotavolo.Coperti = 0;
                GestionePuntiAddebito.Model.Addebiti addebitocoperto = ListaDividiContoDettaglio.FirstOrDefault(x => x.DescrizioneServizio == "COPERTO" && x.IdServizi == 0);
                if (addebitocoperto != null)
                {
                    nuovotavolo.Coperti = (int)addebitocoperto.Quantita;
                    ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Coperti - (int)addebitocoperto.Quantita;
                }
                provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
                provider.AggiornaGestionePuntiAddebito(nuovotavolo);
                provider.AggiornaAddebitoDividiConto(nuovotavolo.Id, ListaDividiContoDettaglio);
            }
            // The table total is recalculated and the view closed in every case, even when nothing
            // was saved because the full list was empty.
            CalcoloContoTavolo();
            Esci(1);
        }

        #endregion
    }
}
