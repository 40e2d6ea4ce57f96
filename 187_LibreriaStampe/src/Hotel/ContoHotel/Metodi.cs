/*
 * Prepares hotel bills (ContiHotel records) for printing and sends them to a printer or preview
 * window, and separately validates and prints a fiscal receipt. StampaDocumento first fills each
 * record's layout margins and ruling visibility from the shared DatiGeneraliHotel settings, with
 * fixed defaults for unset margins. It then either renders the whole list as one ElsatixXPS
 * document or prints each bill separately, and may add an internal copy afterwards.
 * StampaScontrinoRT chains printer lookup, validation, receipt preparation and printing.
 */
using Libreria;
using LibreriaHotel.Model;
using LibreriaModelStampe.Model;
using Main;
using System;
using System.Collections.ObjectModel;
using System.IO.Ports;
using System.Windows;
using System.Windows.Controls;

namespace LibreriaStampe.Hotel.ContoHotel
{
    public static partial class Metodi
    {

        public static void StampaDocumento(ObservableCollection<ContiHotel> listaconti)
        {
            // Report name used to look up the printer configured for this terminal.
            string NomeRep = "CONTOHOTEL";

            string NomePrinter = Stampante.ImpostaStampante(NomeRep, null, null, null, InfoGlobali.NomeTerminale, null);
            // Unset margins get fixed defaults, stored back into the shared settings so later
            // calls see them too.
            if (DatiGeneraliHotel.ContoMargineSuperiore == null)
                DatiGeneraliHotel.ContoMargineSuperiore = 132;
            if (DatiGeneraliHotel.ContoMargineSinistro == null)
                DatiGeneraliHotel.ContoMargineSinistro = 5;
            if (DatiGeneraliHotel.ContoMargineDestro == null)
                DatiGeneraliHotel.ContoMargineDestro = 568;

            foreach (ContiHotel rr in listaconti)
            {
                // For this licence code and document type "RF", every tax breakdown field is
                // cleared, so the bill prints without the taxable, rate and tax columns.
                if (InfoGlobali.LicenzaUso == "658" && rr.TipoDocumento == "RF")
                {
                    rr.Imponibile1 = null;
                    rr.Imponibile2 = null;
                    rr.Imponibile3 = null;
                    rr.Aliquota1 = null;
                    rr.Aliquota2 = null;
                    rr.Aliquota3 = null;
                    rr.Imposta1 = null;
                    rr.Imposta2 = null;
                    rr.Imposta3 = null;
                    rr.TotaleImponibile = null;
                    rr.TotaleImposta = null;
                }
                // Ruling is shown for the listed licence codes or when swFincaturaConto is true; a
                // null setting counts as false. Nothing here sets it back to hidden.
                if (InfoGlobali.LicenzaUso == "358" || InfoGlobali.LicenzaUso == "335" || InfoGlobali.LicenzaUso == "829" || InfoGlobali.LicenzaUso == "843" || (DatiGeneraliHotel.swFincaturaConto ?? false))
                    rr.VisibilitaFincatura = Visibility.Visible;

                if (InfoGlobali.LicenzaUso == "463" && Environment.UserName.ToUpper() == "BOOKING")
                {
                    DatiGeneraliHotel.ContoMargineSuperiore = DatiGeneraliHotel.ContoMargineSuperiore - 8;
                    DatiGeneraliHotel.ContoMargineSinistro = DatiGeneraliHotel.ContoMargineSinistro - 10;
                    DatiGeneraliHotel.ContoMargineDestro = DatiGeneraliHotel.ContoMargineDestro - 10;
                }

                // For this licence and user the printer name is emptied, so StampaDiretta receives
                // an empty name.
                if (InfoGlobali.LicenzaUso == "616" && Environment.UserName.ToUpper() == "CHECK-OUT")
                    NomePrinter = string.Empty;
                // Thickness is (left, top, right, bottom): both blocks share the top margin and
                // differ only in their left offset.
                rr.MargineSinistro = new Thickness((double)DatiGeneraliHotel.ContoMargineSinistro, (double)DatiGeneraliHotel.ContoMargineSuperiore, 0, 0);
                // With ruling the right block moves 20 units left, e.g. the default 568 becomes
                // 548.
                if (rr.VisibilitaFincatura == Visibility.Visible)
                    rr.MargineDestro = new Thickness((double)DatiGeneraliHotel.ContoMargineDestro - 20, (double)DatiGeneraliHotel.ContoMargineSuperiore, 0, 0);
                else
                    rr.MargineDestro = new Thickness((double)DatiGeneraliHotel.ContoMargineDestro, (double)DatiGeneraliHotel.ContoMargineSuperiore, 0, 0);
                // Body and footer start at fixed offsets; configured shifts apply only without
                // ruling, e.g. ContoSpostamentoCorpo 10 moves the body from 80 to 90.
                int mCorpo = 80;
                int mPiede = 435;
                if (rr.VisibilitaFincatura != Visibility.Visible)
                {
                    mCorpo = mCorpo + FunzioniNumeriche.ToInt(DatiGeneraliHotel.ContoSpostamentoCorpo);
                    mPiede = mPiede + FunzioniNumeriche.ToInt(DatiGeneraliHotel.ContoSpostamentoPiede);
                }
                rr.MargineCorpo = new Thickness(0, mCorpo, 0, 0);
                rr.MarginePiede = new Thickness(0, mPiede, 0, 0);
            }
            // Tray printing or preview sends the whole list as one document; otherwise each bill
            // prints on bridator own sheet. listaconti[0] requires a non-empty list.
            if (DatiGeneraliHotel.swVassoioRicevute == true || listaconti[0].swFinestra)
            {
                // One viewer renders all bills with the UCContoConti template.
                ElsatixXPS viewer = new ElsatixXPS(listaconti, new UCContoConti());
                if (listaconti[0].swFinestra)
                {
                    viewer.ShowDialog();
                }
                else
                {
                    viewer.StampaDiretta(NomePrinter, false);
                    // The internal copy is printed only after direct printing, never after a
                    // preview; a null setting means no copy.
                    if (DatiGeneraliHotel.swContoCopiaInterna != null && (bool)DatiGeneraliHotel.swContoCopiaInterna)
                        StampaCopiaDocumento(listaconti);
                }

            }
            else
            {
                int contatore = 0;
                foreach (ContiHotel rr in listaconti)
                {
                    contatore++;
                    // Before every bill after the first the user is asked to insert a new fiscal
                    // form.
                    if (contatore != 1)
                    {
                        MessageBox.Show("Introdurre modulo fiscale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    }
                    // Each bill is wrapped in its own collection so it becomes a separate print
                    // job.
                    var lci = new ObservableCollection<ContiHotel> { rr };
                    ElsatixXPS viewer = new ElsatixXPS(lci, new UCContoConti());
                    viewer.StampaDiretta(NomePrinter, false);
                }
                if (!listaconti[0].swFinestra && DatiGeneraliHotel.swContoCopiaInterna != null && (bool)DatiGeneraliHotel.swContoCopiaInterna)
                    StampaCopiaDocumento(listaconti);
            }

        }

        /// <summary>
        /// Looks up the receipt printer, then checks the record; a non-empty Risposta is an error
        /// that is shown and returned without printing, otherwise the receipt is built and the
        /// printing result is returned.
        /// </summary>
        public static RispostaRT StampaScontrinoRT(dynamic record)
        {
            Libreria.Model.stampantiruoli sr = CercaRT(record);
            RispostaRT risposta = ControlloScontrino(record, sr);
            if (!String.IsNullOrEmpty(risposta.Risposta))
            {
                MessageBox.Show(risposta.Risposta, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return risposta;
            }
            else
            {
                LibreriaModelStampe.Model.RegistratoreCassa rc = PreparaScontrinoRidotto(record, sr);
                risposta = StampaScontrino(rc, sr, risposta);
                return risposta;
            }
        }
    }

}
