/*
 * Holds one facility record for Libreria.ZENRELORModel: descriptive text, company and activity ids
 * and codes, seat data and several code strings. Each of the fourteen properties stores its value
 * into the matching private field and then calls the inherited OnPropertyChanged with the
 * property's own name. No setter checks or converts its input, and none compares the new value
 * with the old one.
 */
namespace LibreriaHotel.Model
{
    /// <summary>
    /// Lodging facility record bound to the interface. Every setter raises a change notification
    /// naming bridator own property, so bound views refresh whenever any field is assigned.
    /// </summary>
    public class Strutturericettive : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Backing fields; assigning one directly from inside the class skips the OnPropertyChanged
        /// call its property makes.
        /// </summary>
        private int id;
        private string descrizione;
        private string tipoesercizio;
        private string categoria;
        /// <summary>
        /// Nullable, so a new instance starts with null here, while the plain int codes start at 0.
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
        
        /// <summary>
        /// Renaming a property means changing bridator notification string too. A mismatched name would
        /// leave bindings to that property stale.
        /// </summary>
        public int Id
        {
            get
            {
                return this.id;
            }
            // There is no equality check, so assigning the value already held still calls
            // OnPropertyChanged.
            set
            {
                // The field is written before the call below, so a handler that reads Id back
                // already sees the new value.
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }
        
        public string Descrizione
        {
            get
            {
                return this.descrizione;
            }
            set
            {
                this.descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }
        
        public string TipoEsercizio
        {
            get
            {
                return this.tipoesercizio;
            }
            set
            {
                this.tipoesercizio = value;
                this.OnPropertyChanged("TipoEsercizio");
            }
        }
        
        public string Categoria
        {
            get
            {
                return this.categoria;
            }
            set
            {
                this.categoria = value;
                this.OnPropertyChanged("Categoria");
            }
        }
        
        /// <summary>
        /// short? limits the value to -32768 through 32767, with null for none; a wider id from an
        /// int source needs an explicit cast.
        /// </summary>
        public short? IdAzienda
        {
            get
            {
                return this.idazienda;
            }
            set
            {
                this.idazienda = value;
                this.OnPropertyChanged("IdAzienda");
            }
        }
        
        public int? IdAttivita
        {
            get
            {
                return this.idattivita;
            }
            set
            {
                this.idattivita = value;
                this.OnPropertyChanged("IdAttivita");
            }
        }
        
        public string ComuneSede
        {
            get
            {
                return this.comunesede;
            }
            set
            {
                this.comunesede = value;
                this.OnPropertyChanged("ComuneSede");
            }
        }
        
        /// <summary>
        /// Non-nullable, so 0 on an unfilled record cannot be told apart from an assigned 0.
        /// </summary>
        public int CodiceAzienda
        {
            get
            {
                return this.codiceazienda;
            }
            set
            {
                this.codiceazienda = value;
                this.OnPropertyChanged("CodiceAzienda");
            }
        }
        
        /// <summary>
        /// Same as CodiceAzienda: defaults to 0 with no null state, unlike the nullable IdAttivita.
        /// </summary>
        public int CodiceAttivita
        {
            get
            {
                return this.codiceattivita;
            }
            set
            {
                this.codiceattivita = value;
                this.OnPropertyChanged("CodiceAttivita");
            }
        }
        
        public string ProvinciaSede
        {
            get
            {
                return this.provinciasede;
            }
            set
            {
                this.provinciasede = value;
                this.OnPropertyChanged("ProvinciaSede");
            }
        }
        
        /// <summary>
        /// Plain string with no length or format check; whatever is assigned is stored and reported
        /// as is.
        /// </summary>
        public string CodiceInvioIstat
        {
            get
            {
                return this.codiceinvioistat;
            }
            set
            {
                this.codiceinvioistat = value;
                this.OnPropertyChanged("CodiceInvioIstat");
            }
        }
        
        public string CodiceIvaTassaSoggiorno
        {
            get
            {
                return this.codiceivatassasoggiorno;
            }
            set
            {
                this.codiceivatassasoggiorno = value;
                this.OnPropertyChanged("CodiceIvaTassaSoggiorno");
            }
        }
        
        public string SuffissoRicevute
        {
            get
            {
                return this.suffissoricevute;
            }
            set
            {
                this.suffissoricevute = value;
                this.OnPropertyChanged("SuffissoRicevute");
            }
        }
        
        /// <summary>
        /// Nullable like IdAzienda and IdAttivita, so null marks a missing value; test HasValue
        /// before using it as an int.
        /// </summary>
        public int? IdSede
        {
            get
            {
                return this.idsede;
            }
            set
            {
                this.idsede = value;
                this.OnPropertyChanged("IdSede");
            }
        }
        
    }
}
