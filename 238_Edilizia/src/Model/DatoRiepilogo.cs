/*
 * Carries one flat row of summary values: Dipendente and Cantiere as strings and the rest as
 * nullable decimals. The class has no validation. The setters of Dipendente and of the decimal
 * properties call the base class's OnPropertyChanged with the property's name.
 */
namespace Edilizia.Model
{
    public class DatoRiepilogo: Libreria.ZENRELORModel
    {
        private string dipendente;

        /// <summary>
        /// A string here, whereas Datiedililavoratore keeps Dipendente as an object reference.
        /// </summary>
        public string Dipendente
        {
            get { return dipendente; }
            set { dipendente = value; base.OnPropertyChanged("Dipendente"); }
        }
        private decimal? ordinarie;

        /// <summary>
        /// Null means no figure. Nothing here totals or checks these values, so they keep whatever
        /// the caller assigns.
        /// </summary>
        public decimal? Ordinarie
        {
            get { return ordinarie; }
            set { ordinarie = value; base.OnPropertyChanged("Ordinarie"); }
        }
        private decimal? orefeste;

        public decimal? OreFeste
        {
            get { return orefeste; }
            set { orefeste = value; base.OnPropertyChanged("OreFeste"); }
        }
        private decimal? orepermessi;

        public decimal? OrePermessi
        {
            get { return orepermessi; }
            set { orepermessi = value; base.OnPropertyChanged("OrePermessi"); }
        }
        private decimal? orecig;

        public decimal? OreCig
        {
            get { return orecig; }
            set { orecig = value; base.OnPropertyChanged("OreCig"); }
        }
        private decimal? impongnf;

        /// <summary>
        /// These names stand as given and differ from the longer names in the other models; nothing
        /// in this document maps one set to the other.
        /// </summary>
        public decimal? ImponGnf
        {
            get { return impongnf; }
            set { impongnf = value; base.OnPropertyChanged("ImponGnf"); }
        }
        private decimal? imponcontrib;

        public decimal? ImponContrib
        {
            get { return imponcontrib; }
            set { imponcontrib = value; base.OnPropertyChanged("ImponContrib"); }
        }
        private decimal? accantgnf;

        public decimal? AccantGnf
        {
            get { return accantgnf; }
            set { accantgnf = value; base.OnPropertyChanged("AccantGnf"); }
        }
        private decimal? accantgnfmal;

        public decimal? AccantGnfMal
        {
            get { return accantgnfmal; }
            set { accantgnfmal = value; base.OnPropertyChanged("AccantGnfMal"); }
        }
        private string cantiere;

        public string Cantiere
        {
            get { return cantiere; }
            set { cantiere = value; }
        }


    }
}
