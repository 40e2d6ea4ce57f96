/*
 * Prints hotel pre-bill records in portrait, landscape or to a PDF file. Each method stamps every
 * record with one shared print time and passes the whole collection with a layout control to
 * ElsatixXPS. The portrait and landscape methods then open a dialog or print directly, depending
 * on the first record's swFinestra flag. The PDF method always writes to the given file name.
 */
using System;
using System.Collections.ObjectModel;
using LibreriaModelStampe.Model;
using LibreriaHotel.Model;
using Libreria;
using LibreriaHotel;
using System.Windows;

namespace LibreriaStampe.Hotel.PrecontoHotel
{
    public static class Metodi
    {
        private static Obvitix DatiGeneraliHotel = VarieHotel.GetObviTix();

        /// <summary>
        /// Stampa il documento di pre conto
        /// </summary>
        /// <param name="listaconti"></param>
        public static void StampaDocumento(ObservableCollection<ContiHotel> listaconti)
        {
            // The time is read once before the loop, so every record in one job shows the same
            // timestamp.
            var dataoraStampa = DateTime.Now;
            foreach (var ch in listaconti)
                ch.DataOraStampa = "Data ed ora di stampa: " + dataoraStampa.ToString();
            var st = new Main.ElsatixXPS(listaconti, new UCContoPreConto());
            // Only the first record decides dialog or direct print; an empty collection throws
            // ArgumentOutOfRangeException here.
            if (listaconti[0].swFinestra)
                st.ShowDialog();
            else st.StampaDiretta(false);
        }

        /// <summary>
        /// Stampa il documento di pre conto
        /// </summary>
        /// <param name="listaconti"></param>
        public static void StampaDocumentoOrizzontale(ObservableCollection<ContiHotel> listaconti)
        {
            var dataoraStampa = DateTime.Now;
            foreach (var ch in listaconti)
            {
                // Each record gets a left offset of 0 for MargineSinistro and 550 for
                // MargineDestro before the landscape control lays it out.
                ch.MargineSinistro = new Thickness(0, 0, 0, 0);
                ch.MargineDestro = new Thickness(550, 0, 0, 0);
                ch.DataOraStampa = "Data ed ora di stampa: " + dataoraStampa.ToString();
            }
            var st = new Main.ElsatixXPS(listaconti, new UCContoPrecontoOrizzontale());
            if (listaconti[0].swFinestra)
                st.ShowDialog();
            else st.StampaDiretta(false);
        }

        public static void StampaDocumentoPDF(ObservableCollection<ContiHotel> listaconti, string nomefile)
        {
            var dataoraStampa = DateTime.Now;
            foreach (var ch in listaconti)
                ch.DataOraStampa = "Data ed ora di stampa: " + dataoraStampa.ToString();
            var st = new Main.ElsatixXPS(listaconti, new UCContoPreConto());
            // There is no swFinestra check here, so this path never opens a dialog.
            st.StampaDirettaPDF(nomefile);
        }

    }
}
