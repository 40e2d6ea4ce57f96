/*
 * Two bindable types are declared here. GiacenzeSostitutivi is one stock row per article and
 * deposit, and ArticoliSostitutivi pairs one such row with a collection of alternative rows. A
 * view binds to the pair and reads the list through ListaArticoliSostitutivi.
 */
using Libreria;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
using System.Collections.ObjectModel;

namespace MovimentiMagazzino.Model
{
    /// <summary>
    /// The properties here are auto-implemented, so a change made after binding raises no
    /// notification even though the class derives from ZENRELORModel.
    /// </summary>
    public class GiacenzeSostitutivi : ZENRELORModel
    {
        public int IdArticolo { get; set; }

        public string DescrizioneArticolo { get; set; }

        public int Iddeposito { get; set; }

        public string DescrizioneDeposito { get; set; }

        public short Sezionale { get; set; }

        public decimal Esistenza { get; set; }

        public decimal OrdiniFornitoreQuantita { get; set; }

        public decimal ImpegniClienteQuantita { get; set; }

        public decimal Disponibilita { get; set; }

        public decimal MargineScorta { get; set; }
    }

    public class ArticoliSostitutivi : ZENRELORModel
    {
        private GiacenzeSostitutivi articolo;

        public GiacenzeSostitutivi Articolo
        {
            get { return articolo; }
            // This setter also raises ListaArticoliSostitutivi, so views bound to the list re-read
            // it whenever the article is replaced, even if the list reference stays the same.
            set { articolo = value;  OnPropertyChanged("Articolo");OnPropertyChanged("ListaArticoliSostitutivi");}
        }

        private ObservableCollection<GiacenzeSostitutivi> listaArticoliSostitutivi;

        public ObservableCollection<GiacenzeSostitutivi> ListaArticoliSostitutivi
        {
            get { return listaArticoliSostitutivi; }
            // Replacing the whole collection raises a notification. Adding or removing items is
            // reported by the ObservableCollection itself.
            set { listaArticoliSostitutivi = value; OnPropertyChanged("ListaArticoliSostitutivi"); }
        }

    }
}
