/*
 * Holds a lodging facility's identity, codes and printing settings in private fields. Each field
 * is wrapped by a public property whose setter stores the value and then notifies through the
 * inherited OnPropertyChanged. Values are neither validated nor converted on the way in.
 */
namespace Stampanti.Model
{
    /// <summary>
    /// Bindable lodging facility record: every property setter raises OnPropertyChanged with the
    /// exact property name, so a renamed property must have bridator string renamed too or bound views
    /// stop refreshing. Only Id and Descrizione are filled by StampantiProvider.CaricaStrutture.
    /// </summary>
    public class Strutturericettive : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Nullable so the placeholder built by CaricaStrutture can carry no Id.
        /// </summary>
        private int? id;

        private string descrizione;

        private string tipoesercizio;

        private string categoria;

        /// <summary>
        /// Declared short? while idattivita and idsede are int?, so an assigned IdAzienda must fit
        /// the range -32768 to 32767.
        /// </summary>
        private short? idazienda;

        private int? idattivita;

        private string comunesede;

        /// <summary>
        /// Unlike the nullable ids, codiceazienda and codiceattivita are plain ints, so a record
        /// where they were never set reports 0 rather than null.
        /// </summary>
        private int codiceazienda;

        private int codiceattivita;

        private string provinciasede;

        /// <summary>
        /// The string fields start as null and stay null until their setters run; CaricaStrutture
        /// never sets them.
        /// </summary>
        private string codiceinvioistat;

        private string codiceivatassasoggiorno;

        private string suffissoricevute;

        private int? idsede;

        private string tipostampacorrispettivi;

        public int? Id
        {
            get
            {
                return this.id;
            }
            // The setter notifies even when the new value equals the old one, because it never
            // compares them.
            set
            {
                // The field is stored before the notification, so a listener reading Id in its
                // handler sees the new value.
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
                // For the placeholder entry this is the empty string, which is distinct from the
                // null that the unset properties return.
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
        /// Setting 0 still raises a notification, but a reader cannot tell a stored 0 from a value
        /// that was never set.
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

        /// <summary>
        /// The same store-then-notify pattern applies here; a property added without the
        /// OnPropertyChanged call would not refresh bound views when it is set.
        /// </summary>
        public string TipoStampaCorrispettivi
        {
            get
            {
                return this.tipostampacorrispettivi;
            }
            set
            {
                this.tipostampacorrispettivi = value;
                this.OnPropertyChanged("TipoStampaCorrispettivi");
            }
        }

    }
}
