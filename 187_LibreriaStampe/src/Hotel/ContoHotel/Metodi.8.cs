/*
 * Prints hotel bills and builds receipt rows for a cash register. Each print method sends a list
 * of bills either to an on-screen preview or to a printer set up for the current terminal. Invoice
 * and commercial-document printing work the same way: they strip the "P.IVA " and "C.F. " prefixes
 * from each bill, turn the provider's header parameters into report parameters, and render the
 * same report file. They differ in copy count and in the header rewriting done for commercial
 * documents. The copy print marks every header and then reuses the commercial-document path. The
 * first bill's swFinestra flag picks preview or direct print for the whole list, so each list
 * needs at least one bill.
 */
using System;
using System.Windows;
using Libreria;
using LibreriaHotel;
using System.Collections.ObjectModel;
using LibreriaHotel.DataAccess;
using LibreriaModelStampe.Model;
using Main;
using System.Collections.Generic;
using LibreriaHotel.Model;

namespace LibreriaStampe.Hotel.ContoHotel
{
    public static partial class Metodi
    {
        /// <summary>
        /// Loaded once when the class is first used; its NumeroCopieFatture value can override the
        /// invoice copy count.
        /// </summary>
        private static Obvitix DatiGeneraliHotel = VarieHotel.GetObviTix();

        /// <summary>
        /// Adds one "R" row to rg's article list, with quantity 1 and both unit price and total
        /// equal to valore, under the VAT department found for rate alq, the structure and the
        /// register serial. A zero value adds nothing. For example, valore 50 gives one row of 1 ×
        /// 50 = 50.
        /// </summary>
        private static void DetrazioneIvaAcconto(LibreriaModelStampe.Model.RegistratoreCassa rg, string alq, decimal valore, string descrizione,
            int idstrutturaricettiva, string rtmatricola)
        {
            if (valore != 0)
            {
                RegistratoreCassaDettaglio ar = new();
                ar.DescrizioneRigo = descrizione;
                ar.TipoRigo = "R";
                ar.Quantita = 1;
                ar.PrezzoUnitario = valore;
                ar.Totale = valore;
                ar.RepartoIva = VarieHotel.GetRepartoIva(alq, idstrutturaricettiva, rtmatricola);
                ar.TipoServizio = "S";
                rg.ListaArticoli.Add(ar);
            }
        }

        public static void StampaDocumentoCP(ObservableCollection<ContiHotel> listaconti)
        {
            // Printer name for this terminal's "CASSAHOTEL" setting; only the direct-print branch
            // uses it.
            string np = Libreria.Stampante.ImpostaStampante("CASSAHOTEL", null, null, null, 
                InfoGlobali.NomeTerminale, null);

            ElsatixXPS doc = new(listaconti, new UCCassaCP());
            if (listaconti[0].swFinestra)
                doc.ShowDialog();
            else
                doc.StampaDiretta(np, false);

            return;
        }

        public static void StampaCopiaDocumento(ObservableCollection<ContiHotel> listaconti)
        {
            foreach (ContiHotel cont in listaconti)
            {
                // The header is changed on the caller's objects, so the marker stays after
                // printing, and calling this twice appends it twice.
                cont.IntestazioneDocumento = cont.IntestazioneDocumento + "   *** COPIA CONFORME ***";
            }
            // The commercial-document path also rewrites these marked headers.
            StampaDocumentoCommerciale(listaconti);
        }

        public static void StampaFattura(ObservableCollection<ContiHotel> listaconti)
        {
            foreach (ContiHotel cont in listaconti)
            {
                // The same prefix removal as for commercial documents, done in place on each bill.
                if (!String.IsNullOrEmpty(cont.PartitaIVA))
                    cont.PartitaIVA = cont.PartitaIVA.Replace("P.IVA ", "");
                if (!string.IsNullOrEmpty(cont.CodiceFiscale))
                    cont.CodiceFiscale = cont.CodiceFiscale.Replace("C.F. ", "");
            }

            var np = Libreria.Stampante.ImpostaStampante("FATTURAHTL", null, null, null, InfoGlobali.NomeTerminale, null);

            var file =  "Hotel.ContoHotel.Fattura.rdlc";

            // Each header parameter is copied by name and value into the report's parameter list.
            List<ParametriIntestazioneFattura> listaparametri =
                LibreriaHotelProvider.GetParametriIntestazioneFattura();

            List<ParametriReport> list = new List<ParametriReport>();
            foreach (var x in listaparametri)
            {
                list.Add(
                    new ParametriReport
                    {
                        Nome = x.Nome,
                        Valore = x.Valore
                    }
                );
            }

            ElsatixRepo stp = new("LibreriaStampe", listaconti, file, list);
            if (!String.IsNullOrEmpty(np))
                stp.NomeStampante = np;

            stp.swImmagineEsterna = true;
            // Preview prints one copy. Direct print defaults to two copies unless the hotel data
            // gives a non-null, non-zero count. Without a configured printer, the report is shown
            // anyway.
            if (listaconti[0].swFinestra)
            {
                stp.NumeroCopie = 1;
                stp.Show();
            }
            else
            {
                stp.NumeroCopie = 2;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DatiGeneraliHotel.NumeroCopieFatture))
                    stp.NumeroCopie = (short)DatiGeneraliHotel.NumeroCopieFatture.Value;

                if (String.IsNullOrEmpty(np))
                    stp.Show();
                else
                    stp.StampaDiretta(false);
            }
        }

        public static void StampaDocumentoCommerciale(ObservableCollection<ContiHotel> listaconti)
        {
            foreach (ContiHotel cont in listaconti)
            {
                if (!String.IsNullOrEmpty(cont.PartitaIVA))
                    cont.PartitaIVA = cont.PartitaIVA.Replace("P.IVA ", "");
                if (!string.IsNullOrEmpty(cont.CodiceFiscale))
                    cont.CodiceFiscale = cont.CodiceFiscale.Replace("C.F. ", "");

                // Only the exact-case phrase is replaced.
                cont.IntestazioneDocumento = cont.IntestazioneDocumento.Replace("Ricevuta fiscale", "Documento commerciale");

                if (!String.IsNullOrEmpty(cont.Scontrino))
                {
                    // The search is case-insensitive, and both markers must come after position 0.
                    // For example, with "Conto Nr. 12 del giorno" and Scontrino "45", the code
                    // keeps up to "Nr. " (i + 4), then adds "45", then the rest from " del ",
                    // giving "Conto Nr. 45 del giorno".
                    int i = cont.IntestazioneDocumento.ToLower().IndexOf("nr.");
                    int j = cont.IntestazioneDocumento.ToLower().IndexOf(" del ");
                    if (i > 0 && j > 0)
                        cont.IntestazioneDocumento = cont.IntestazioneDocumento.Substring(0, i + 4) + cont.Scontrino +
                            cont.IntestazioneDocumento.Substring(j, cont.IntestazioneDocumento.Length - j);
                }
            }

            var np = Libreria.Stampante.ImpostaStampante("RICEVUTAHTL", null, null, null, InfoGlobali.NomeTerminale, null);

            var file = "Hotel.ContoHotel.Fattura.rdlc";

            List<ParametriIntestazioneFattura> listaparametri = 
                LibreriaHotelProvider.GetParametriIntestazioneFattura();

            List<ParametriReport> list = new List<ParametriReport>();
            foreach (var x in listaparametri)
            {
                list.Add(
                    new ParametriReport
                    {
                        Nome = x.Nome,
                        Valore = x.Valore
                    }
                );
            }

            ElsatixRepo stp = new("LibreriaStampe", listaconti, file, list);
            if (!String.IsNullOrEmpty(np))
                stp.NomeStampante = np;

            stp.swImmagineEsterna = true;
            if (listaconti[0].swFinestra)
            {
                stp.NumeroCopie = 1;
                stp.Show();
            }
            else
            {
                // Always one copy here, unlike the invoice path.
                stp.NumeroCopie = 1;
                if (String.IsNullOrEmpty(np))
                    stp.Show();
                else
                    stp.StampaDiretta(false);
            }
        }

    }
}
