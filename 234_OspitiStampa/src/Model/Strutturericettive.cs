/*
 * Holds one accommodation facility as a bindable record. Every property setter stores the value in
 * its backing field and then calls the inherited OnPropertyChanged with the property name, so
 * bound controls see the change. Setters do not compare old and new values, so assigning an equal
 * value still raises a notification.
 */
using Libreria;

namespace OspitiStampa.Model
{
    public class Strutturericettive : ZENRELORModel
    {
        int id;

        /// <summary>
        /// The view model appends an extra entry with Id 0 and Descrizione "TUTTE" when more than
        /// one facility is loaded, so Id 0 marks that catch-all choice in the facility list.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                // The string passed must match the property name exactly, because nameof is not
                // used and a typo would notify a property that does not exist.
                this.OnPropertyChanged("Id");
            }
        }

        string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }

        string tipoesercizio;
        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set
            {
                tipoesercizio = value;
                this.OnPropertyChanged("TipoEsercizio");
            }
        }

        string categoria;
        public string Categoria
        {
            get { return categoria; }
            set
            {
                categoria = value;
                this.OnPropertyChanged("Categoria");
            }
        }

        /// <summary>
        /// Nullable, unlike CodiceAzienda and CodiceAttivita, which are plain ints and read 0 when
        /// never set; IdAzienda is a short while IdAttivita is an int.
        /// </summary>
        short? idazienda;
        public short? IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                this.OnPropertyChanged("IdAzienda");
            }
        }

        int? idattivita;
        public int? IdAttivita
        {
            get { return idattivita; }
            set
            {
                idattivita = value;
                this.OnPropertyChanged("IdAttivita");
            }
        }

        string comunesede;
        public string ComuneSede
        {
            get { return comunesede; }
            set
            {
                comunesede = value;
                this.OnPropertyChanged("ComuneSede");
            }
        }

        int codiceazienda;
        public int CodiceAzienda
        {
            get { return codiceazienda; }
            set
            {
                codiceazienda = value;
                this.OnPropertyChanged("CodiceAzienda");
            }
        }

        int codiceattivita;
        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set
            {
                codiceattivita = value;
                this.OnPropertyChanged("CodiceAttivita");
            }
        }

        string provinciasede;
        public string ProvinciaSede
        {
            get { return provinciasede; }
            set
            {
                provinciasede = value;
                this.OnPropertyChanged("ProvinciaSede");
            }
        }

        string codiceinvioistat;
        public string CodiceInvioIstat
        {
            get { return codiceinvioistat; }
            set
            {
                codiceinvioistat = value;
                this.OnPropertyChanged("CodiceInvioIstat");
            }
        }


    }
}
