/*
 * Prints restaurant bills and invoices for a collection of hotel accounts. StampaDocumento fills
 * in default margins on the shared restaurant settings, sets each account's margins and ruling
 * visibility, and then renders an XPS report laid out by UCContoConti. StampaFattura removes label
 * prefixes from the VAT and tax codes, builds header parameters and renders an RDLC report. Both
 * methods use swFinestra on the first account to choose between an on-screen window and direct
 * printing, so the collection must hold at least one item.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;
using Libreria;
using Libreria.Model;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using LibreriaModelStampe.Model;
using Main;

namespace LibreriaStampe.Hotel.ContoRistorante
{
    public static class Metodi
    {
        /// <summary>
        /// Loaded once, when the class is first used; the default margins written by
        /// StampaDocumento stay on this shared instance for later calls.
        /// </summary>
        private static readonly dgristo DatiGeneraliRistorante = LibreriaHotelProvider.GetDGRisto();
        private static readonly Obvitix DatiGeneraliHotel=VarieHotel.GetObviTix();
        
        public static void StampaDocumento(ObservableCollection<ContiHotel> listaconti)
        {
            string nomeDocumento = "CONTORISTO";
            var nomeStampante = Libreria.Stampante.ImpostaStampante(nomeDocumento, null,null,null,InfoGlobali.NomeTerminale, null);
               
            
            // Defaults are applied only to missing margins, so the `!.Value` reads below cannot
            // fail.
            if (!DatiGeneraliRistorante.ContoMargineSuperiore.HasValue)
                DatiGeneraliRistorante.ContoMargineSuperiore = 132;
            if (!DatiGeneraliRistorante.ContoMargineSinistro.HasValue)
                DatiGeneraliRistorante.ContoMargineSinistro = 5;
            if (!DatiGeneraliRistorante.ContoMargineDestro.HasValue)
                DatiGeneraliRistorante.ContoMargineDestro = 568;

            foreach (ContiHotel item in listaconti)
            {
                // The flag only ever sets the ruling to Visible; when it is off, each item keeps
                // whatever visibility it already had.
                if (DatiGeneraliHotel.swFincaturaConto.GetValueOrDefault())
                    item.VisibilitaFincatura = Visibility.Visible;
                item.MargineSinistro = new Thickness(DatiGeneraliRistorante.ContoMargineSinistro!.Value, DatiGeneraliRistorante.ContoMargineSuperiore!.Value, 0, 0);
                
                // Visible ruling moves the right column 20 units left, so the default 568 becomes
                // 548; both columns share the top margin.
                if (item.VisibilitaFincatura == Visibility.Visible)
                    item.MargineDestro = new Thickness(DatiGeneraliRistorante.ContoMargineDestro!.Value - 20,
                        DatiGeneraliRistorante.ContoMargineSuperiore!.Value, 0, 0);
                else
                    item.MargineDestro = new Thickness(DatiGeneraliRistorante.ContoMargineDestro!.Value ,
                        DatiGeneraliRistorante.ContoMargineSuperiore!.Value, 0, 0);
            }

            
            
            var report = new ElsatixXPS(listaconti, new UCContoConti());
            // The first account's flag decides for the whole batch; an empty collection throws
            // here.
            if (listaconti[0].swFinestra)
                report.ShowDialog();
            else
                report.StampaDiretta(nomeStampante, false);
        }

        public static void StampaFattura(ObservableCollection<ContiHotel> listaconti)
        {
            foreach (ContiHotel item in listaconti)
            {
                // Replace removes every occurrence of the prefix, not only a leading one.
                if (!string.IsNullOrEmpty(item.PartitaIVA))
                    item.PartitaIVA = item.PartitaIVA.Replace("P.IVA ", "");
                if (!string.IsNullOrEmpty(item.CodiceFiscale))
                    item.CodiceFiscale = item.CodiceFiscale.Replace("C.F. ", "");
            }
            var nomeStampante = Libreria.Stampante.ImpostaStampante( "FATTURAHTL",null,null,null,InfoGlobali.NomeTerminale, null);
               
            var reportName = "Hotel.ContoRistorante.Fattura.rdlc";

            var intestazione = LibreriaHotelProvider.GetParametriIntestazioneFattura();
            var parametriReport = new List<ParametriReport>();
            foreach (var p in intestazione)
                parametriReport.Add(new(){Nome = p.Nome, Valore = p.Valore});
            
            
            var report = new ElsatixRepo("LibreriaStampe", listaconti, reportName, parametriReport);
            // Without a configured printer the report keeps its own default.
            if (!string.IsNullOrEmpty(nomeStampante))
                report.NomeStampante = nomeStampante;
            report.swImmagineEsterna = true;
            if (listaconti[0].swFinestra)
            {
                report.NumeroCopie = 1;
                report.Show();
            }
            else
            {
                // Direct output prints two copies; with no printer name it falls back to showing
                // the report.
                report.NumeroCopie = 2;
                if (string.IsNullOrEmpty(nomeStampante))
                    report.Show();
                else
                    report.StampaDiretta(false);
            }
        }
    }
}
