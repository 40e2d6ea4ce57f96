/*
 * Holds one Strutturericettive record as a bindable model: each setter stores its field and raises
 * a change notice through OnPropertyChanged from ZENRELORModel. The class has no validation, no
 * computed values and no links between fields, so nothing here checks or derives any of them. The
 * mix of nullable and non-nullable numeric fields decides which values can be told apart from "not
 * set".
 */
using Libreria;

namespace CassaHotel.Model
{
    public class Strutturericettive : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// String fields start null. Their setters accept null, empty text and text of any length,
        /// because no length attribute or check appears here.
        /// </summary>
        private string descrizione;
        private string tipoesercizio;
        private string categoria;
        /// <summary>
        /// IdAzienda and IdAttivita are nullable. CodiceAzienda and CodiceAttivita are plain ints
        /// that default to 0 when never set, so for those two a 0 cannot be told apart from a
        /// missing value.
        /// </summary>
        private short? idazienda;
        private int? idattivita;
        private string comunesede;
        private int codiceazienda;
        private int codiceattivita;
        private string provinciasede;
        private string codiceinvioistat;
        private string codiceivatassasoggiorno;
        private string suffissoricevute;
        private int? idsede;
        private string tipostampacorrispettivi;

        /// <summary>
        /// Costruttore Strutturericettive
        /// </summary>
        public Strutturericettive() { }

        public int Id
        {
            get => id;
            set
            {
                // No equality guard, so assigning the value already held still raises a change
                // notice; the same holds for every setter here.
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        public string TipoEsercizio
        {
            get => tipoesercizio;
            set
            {
                tipoesercizio = value;
                OnPropertyChanged(nameof(TipoEsercizio));
            }
        }
        public string Categoria 
        { 
            get => categoria; 
            set 
            { 
                categoria = value; 
                OnPropertyChanged(nameof(Categoria)); 
            }
        }
        /// <summary>
        /// short? is narrower than the other ids: a value outside -32768 to 32767 cannot be
        /// assigned without a cast.
        /// </summary>
        public  short? IdAzienda 
        { 
            get => idazienda; 
            set 
            { 
                idazienda = value; 
                OnPropertyChanged(nameof(IdAzienda)); 
            } 
        }
        public  int? IdAttivita 
        { 
            get => idattivita; 
            set 
            { 
                idattivita = value; 
                OnPropertyChanged(nameof(IdAttivita)); 
            }
        }
        public string ComuneSede 
        { 
            get => comunesede; 
            set 
            { 
                comunesede = value; 
                OnPropertyChanged(nameof(ComuneSede)); 
            } 
        }
        public int CodiceAzienda 
        { 
            get => codiceazienda; 
            set 
            {
                codiceazienda = value; 
                OnPropertyChanged(nameof(CodiceAzienda));
            } 
        }
        public int CodiceAttivita 
        { 
            get => codiceattivita;
            set 
            { 
                codiceattivita = value; 
                OnPropertyChanged(nameof(CodiceAttivita)); 
            } 
        }
        public string ProvinciaSede 
        { 
            get => provinciasede; 
            set 
            { 
                provinciasede = value;
                OnPropertyChanged(nameof(ProvinciaSede)); 
            } 
        }
        public string CodiceInvioIstat 
        { 
            get => codiceinvioistat; 
            set 
            { 
                codiceinvioistat = value; 
                OnPropertyChanged(nameof(CodiceInvioIstat)); 
            } 
        }
        public string CodiceIvaTassaSoggiorno
        {
            get => codiceivatassasoggiorno;
            set
            {
                codiceivatassasoggiorno = value;
                OnPropertyChanged(nameof(CodiceIvaTassaSoggiorno));
            }
        }
        public string SuffissoRicevute
        {
            get => suffissoricevute;
            set
            {
                suffissoricevute = value;
                // Uses a literal name, unlike the nameof used elsewhere in this class; it must
                // match SuffissoRicevute exactly for bindings on it to refresh.
                OnPropertyChanged("SuffissoRicevute");
            }
        }
        public int? IdSede
        {
            get => idsede;
            set
            {
                idsede = value;
                OnPropertyChanged(nameof(IdSede));
            }
        }
        public string TipoStampaCorrispettivi
        {
            get => tipostampacorrispettivi;
            set
            {
                tipostampacorrispettivi = value;
                OnPropertyChanged(nameof(TipoStampaCorrispettivi));
            }
        }
    }
}
