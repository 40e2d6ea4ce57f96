/*
 * Carries one accommodation structure for the screen's structure selector. CaricaStrutture creates
 * an empty instance for each database row, passes both to GestioneDB.CopiaProprieta, then collects
 * them in an ObservableCollection. The view model takes the first entry as the default filter,
 * passes Id to the provider queries and puts Descrizione in the report header. Each setter stores
 * the value and calls OnPropertyChanged with the property's name.
 */
using System;
using Libreria;

namespace ElencoMinori.Model
{
    public class Strutturericettive : ZENRELORModel
    {
        /// <summary>
        /// Backing fields; the public properties below expose them one to one, with the same name
        /// in different casing.
        /// </summary>
        private int id;
        private string descrizione;
        private string tipoesercizio;
        private string categoria;
        /// <summary>
        /// IdAzienda and IdAttivita are nullable, unlike the int CodiceAzienda and CodiceAttivita,
        /// so they can hold no value.
        /// </summary>
        private Nullable<short> idazienda;
        private Nullable<int> idattivita;
        private string comunesede;
        private int codiceazienda;
        private int codiceattivita;
        private string provinciasede;
        private string codiceinvioistat;

        /// <summary>
        /// Key of the structure, compared with IdStrutturaRicettiva of each booking so that only
        /// this structure's guests are kept.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Text appended to "Struttura ricettiva " in the first report header line.
        /// </summary>
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set
            {
                tipoesercizio = value;
                OnPropertyChanged("TipoEsercizio");
            }
        }

        public string Categoria
        {
            get { return categoria; }
            set
            {
                categoria = value;
                OnPropertyChanged("Categoria");
            }
        }

        public Nullable<short> IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        public Nullable<int> IdAttivita
        {
            get { return idattivita; }
            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }

        public string ComuneSede
        {
            get { return comunesede; }
            set
            {
                comunesede = value;
                OnPropertyChanged("ComuneSede");
            }
        }

        public int CodiceAzienda
        {
            get { return codiceazienda; }
            set
            {
                codiceazienda = value;
                OnPropertyChanged("CodiceAzienda");
            }
        }

        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set
            {
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }

        public string ProvinciaSede
        {
            get { return provinciasede; }
            set
            {
                provinciasede = value;
                OnPropertyChanged("ProvinciaSede");
            }
        }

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
