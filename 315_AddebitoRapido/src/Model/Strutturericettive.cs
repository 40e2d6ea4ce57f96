/*
 * Holds one accommodation property as bindable properties whose setters store the value and raise
 * a change notification named by a string literal through the inherited OnPropertyChanged; the
 * view model lists these for its property filter.
 */
using Libreria;

namespace AddebitoRapido.Model
{
    public  class Strutturericettive : ZENRELORModel
    {
        private int id;

        /// <summary>
        /// The view model compares this Id with InfoGlobali.IdStrutturaRicettivaCorrente to
        /// preselect the filter, and with Servizireparti.IdStrutturaRicettiva to decide which
        /// services and prices apply, so it must use the same keys as those rows.
        /// </summary>
        public int Id
        {
            get { return id; }
            set 
            { 
                id = value;
                // Keep the literal equal to the property name; a mismatch silently stops bound
                // controls from updating.
                OnPropertyChanged("Id");
            }
        }
        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set 
            { 
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        private string tipoesercizio;

        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set 
            { 
                tipoesercizio = value;
                OnPropertyChanged("TipoEsercizio");
            }
        }
        private string categoria;

        public string Categoria
        {
            get { return categoria; }
            set 
            { 
                categoria = value;
                OnPropertyChanged("Categoria");
            }
        }
        /// <summary>
        /// IdAzienda and IdAttivita are nullable, while CodiceAzienda and CodiceAttivita below are
        /// plain ints that read 0 when never set, so code cannot tell a missing value from a real 0
        /// for that pair.
        /// </summary>
        private short? idazienda;

        public short? IdAzienda
        {
            get { return idazienda; }
            set 
            { 
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }
        private int? idattivita;

        public int? IdAttivita
        {
            get { return idattivita; }
            set 
            { 
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }
        private string comunesede;

        public string ComuneSede
        {
            get { return comunesede; }
            set 
            { 
                comunesede = value;
                OnPropertyChanged("ComuneSede");
            }
        }
        private int codiceazienda;

        public int CodiceAzienda
        {
            get { return codiceazienda; }
            set 
            { 
                codiceazienda = value;
                OnPropertyChanged("CodiceAzienda");
            }
        }
        private int codiceattivita;

        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set 
            { 
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }
        private string provinciasede;

        public string ProvinciaSede
        {
            get { return provinciasede; }
            set 
            { 
                provinciasede = value;
                OnPropertyChanged("ProvinciaSede");
            }
        }
        private string codiceinvioistat;

        public string CodiceInvioIstat
        {
            get { return codiceinvioistat; }
            set 
            { 
                codiceinvioistat = value;
                OnPropertyChanged("CodiceInvioIstat");
            }
        }
    }
}
