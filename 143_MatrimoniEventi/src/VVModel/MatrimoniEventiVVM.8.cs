/*
 * Handles the cash-document side of an event in the view-model. It checks a cash document's
 * totals, records the fiscal receipt returned by the register and saves the document with its
 * receipt data. It also passes a document number back to Varie.ScalaNumerazione and reloads
 * charges, payments and notes from an origin event. All of these work on shared state:
 * CassaCorrente, EventoCorrente and the provider.
 */
using Libreria;
using LibreriaStampe.RegistratoreCassa;
using LibreriaModelStampe.Model;
using MatrimoniEventi.DataAccess;
using MatrimoniEventi.Model;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using GestioneAnagrafica.Model;
using LibreriaStampe.StampaPDF;
using LibreriaModelStampe.Model;
using MatrimoniEventi.View;
using LibreriaModelStampe.Model.PDF_MATRIMONIEVENTI;
using Libreria.GestioneTabelle;

namespace MatrimoniEventi.VVModel
{
    public partial class MatrimoniEventiVVM : ZENRELORModel
    {
        #region variabili e funzioni private
        public delegate void ChiediCambioUtente();
        #endregion

        /// <summary>
        /// The number goes to Varie.ScalaNumerazione with the CASSA series, company and activity
        /// codes, work-date year, sectional and document type. Only then is it zeroed; swapping the
        /// two steps would pass 0.
        /// </summary>
        private void AbortisciConto()
        {
            Varie.ScalaNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year,
                                    (int)CassaCorrente.Sezionale, CassaCorrente.TipoDocumento, CassaCorrente.NumeroDocumento);
            CassaCorrente.NumeroDocumento = 0;
        }

        /// <summary>
        /// Copies the fiscal receipt data from the cash register reply. With no reply, or an empty
        /// receipt number, nothing is recorded and the document keeps bridator values.
        /// </summary>
        private void AcquisisciDatiScontrino(RispostaRT rispostart)
        {
            if (rispostart != null && !string.IsNullOrEmpty(rispostart.NrScontrino))
            {
                // Convert.ToInt32 throws on a receipt number that is not numeric.
                CassaCorrente.NumeroScontrino = Convert.ToInt32(rispostart.NrScontrino);
                CassaCorrente.NumeroChiusuraRegCassa = Convert.ToInt32(rispostart.NrChiusura);
                CassaCorrente.MatricolaRegCassa = rispostart.Matricola;
                // Joined with hyphens: receipt 12, closure 3 and serial M give 12-3-M.
                CassaCorrente.NumeroFiscale = rispostart.NrScontrino + "-" + rispostart.NrChiusura + "-" + rispostart.Matricola;

                // A nonzero rounding from the register moves into the discount. With rounding 0.02
                // and a net of 100.02, ScontoCassa grows by 0.02, NettoAPagare becomes 100.00 and
                // the first payment drops by 0.02, so ListaIncassi needs at least one entry.
                if (!rispostart.Arrotondamento.IsNullOrZero())
                {
                    CassaCorrente.ScontoCassa = FunzioniNumeriche.AggiungiValore(CassaCorrente.ScontoCassa, rispostart.Arrotondamento);
                    CassaCorrente.NettoAPagare = FunzioniNumeriche.SottraiValore(CassaCorrente.NettoAPagare, rispostart.Arrotondamento);
                    CassaCorrente.ListaIncassi[0].Valore -= FunzioniNumeriche.ToDecimal(rispostart.Arrotondamento);
                }
            }
        }

        /// <summary>
        /// Checks three totals and returns false if any of them fails. Only the first check has bridator
        /// own message; every failure also raises the general error box.
        /// </summary>
        private bool ControlloDocumento()
        {
            bool res = true;
            decimal totaleaddebiti = 0;
            foreach (Cassaincassi incasso in CassaCorrente.ListaIncassi)
                totaleaddebiti += incasso.Valore;

            foreach (Partite partita in CassaCorrente.ListaSospesi)
                totaleaddebiti += partita.Importo;

            // First check: the sum of the detail lines minus TotaleAcconti (null counted as 0)
            // must equal TotaleDocumento exactly, with no rounding.
            decimal? totaledettaglio = CassaCorrente.ListaDettaglio.Sum(x => x.Valore) - TotaleAcconti.GetValueOrDefault();

            if (totaledettaglio != CassaCorrente.TotaleDocumento)
            {
                MessageBox.Show("Totale addebiti non corrispondente al totale documento");
                res = false;
            }
            // Second check: payments plus open items must equal the total less the deposit, cash
            // discount and unpaid amount, both sides rounded to 2 places. For example 1000 − 200 −
            // 10 − 0 = 790 passes against payments of 500 and open items of 290.
            decimal totale = FunzioniNumeriche.ToDecimal(CassaCorrente.TotaleDocumento);

            totale -= FunzioniNumeriche.ToDecimal(CassaCorrente.CaparraDeposito);
            totale -= FunzioniNumeriche.ToDecimal(CassaCorrente.ScontoCassa);
            totale -= FunzioniNumeriche.ToDecimal(CassaCorrente.CorrispettivoNonPagato);
            totale = FunzioniNumeriche.Arrotonda(totale, 2);
            totaleaddebiti = FunzioniNumeriche.Arrotonda(totaleaddebiti, 2);
            if (totaleaddebiti != totale)
                res = false;


            // Third check: taxable amount plus tax, summed over every VAT row, must equal the
            // rounded document total.
            decimal totaleiva = 0;
            foreach (Cassaiva iva in CassaCorrente.ListaIva)
                totaleiva += iva.Imponibile + FunzioniNumeriche.ToDecimal(iva.Imposta);

            totale = FunzioniNumeriche.ToDecimal(CassaCorrente.TotaleDocumento);
            totale = FunzioniNumeriche.Arrotonda(totale, 2);
            totaleiva = FunzioniNumeriche.Arrotonda(totaleiva, 2);
            if (totaleiva != totale)
                res = false;

            // All three checks run even after one fails, and a single general error box follows.
            if (!res)
                MessageBox.Show("ATTENZIONE! Documento errato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return res;

        }
        public void AggiornaCassa(RispostaRT rispostart)
        {
            // The cash document is saved first; the RT record is written only for RF documents
            // that received a receipt number. For other types rispostart is never dereferenced, so
            // it may be null only then.
            provider.AggiornaCassa(CassaCorrente, EventoCorrente);
            if (CassaCorrente.TipoDocumento == "RF" && !string.IsNullOrEmpty(rispostart.NrScontrino))
            {
                DatiRT.AggiornaDatiRT("H", CassaCorrente.Id, CassaCorrente.DataDocumento, (int)CassaCorrente.Sezionale, rispostart);
                // The record is read back after the first write so the PDF flag and email can be
                // set on it and written again. If the register reply has swPdf false, both are
                // cleared whatever swPdf and EmailPdf hold.
                Libreria.Model.datirt dati = DatiRT.LeggiRT("H", CassaCorrente.Id);
                dati.swStampaPdf = swPdf;
                dati.IndirizzoEmail = EmailPdf;
                if (!rispostart.swPdf)
                {
                    dati.swStampaPdf = false;
                    dati.IndirizzoEmail = string.Empty;
                }
                DatiRT.AggiornaDatiRT(dati);
            }

        }
        private void checkdatirinvio()
        {
            // Events without an origin are left untouched.
            if (EventoCorrente.IdEventoOrigine != null)
            {
                MessageBoxResult result = MessageBox.Show("Recupero eventuali dati dall'evento originale?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (result == MessageBoxResult.Yes)
                {
                    // Each part is copied only when the current list is empty. Addebiti and
                    // Acconti must be non-null here, while the notes list may also be null.
                    if (EventoCorrente.Addebiti.Count == 0)
                        provider.recuperaaddebiti(eventocorrente);
                    if (EventoCorrente.Acconti.Count == 0)
                        provider.recuperaacconti(eventocorrente);
                    if (EventoCorrente.ListaAnnotazioni == null || EventoCorrente.ListaAnnotazioni.Count == 0)
                        provider.recuperanote(eventocorrente);
                }

                // Reloaded by Id whatever the answer, so the three lists are replaced from the
                // provider even when the user says No.
                EventoCorrente.Addebiti = provider.GetAddebiti(EventoCorrente.Id);
                EventoCorrente.Acconti = provider.GetConti(EventoCorrente.Id);
                EventoCorrente.ListaAnnotazioni = provider.GetAnnotazioni(EventoCorrente.Id);
            }
        }

        internal bool CheckSaldi()
        {
            // Delegates to the provider with the current event's Id, so EventoCorrente must be
            // set.
            return provider.CheckSaldi(EventoCorrente.Id);
        }
    }
}
