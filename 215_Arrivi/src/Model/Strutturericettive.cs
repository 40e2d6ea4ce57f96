/*
 * Holds one accommodation structure for binding: descriptive fields, company and activity
 * references, and seat and site address data. Each setter stores its value and then calls
 * OnPropertyChanged with the property's own name. Unlike the models that implement IDataErrorInfo,
 * this class has no validation of its own. Any field may be left at its default, null for strings
 * and nullable numbers and 0 for the int codes.
 */
using GestioneAnagrafica.Model;
using Libreria;


namespace Arrivi.Model
{
    public class Strutturericettive : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }


        private string tipoesercizio;
        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set { tipoesercizio = value; OnPropertyChanged("TipoEsercizio"); }
        }


        private string categoria;
        public string Categoria
        {
            get { return categoria; }
            set { categoria = value; OnPropertyChanged("Categoria"); }
        }


        /// <summary>
        /// The company reference is a nullable short, while CodiceAzienda is a non-nullable int, so
        /// the two differ in both range and nullability.
        /// </summary>
        private short? idazienda;
        public short? IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }


        /// <summary>
        /// The same split as above: a nullable int id beside the non-nullable CodiceAttivita.
        /// </summary>
        private int? idattivita;
        public int? IdAttivita
        {
            get { return idattivita; }
            set { idattivita = value; OnPropertyChanged("IdAttivita"); }
        }


        private string comunesede;
        public string ComuneSede
        {
            get { return comunesede; }
            set { comunesede = value; OnPropertyChanged("ComuneSede"); }
        }


        private int codiceazienda;
        public int CodiceAzienda
        {
            get { return codiceazienda; }
            set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); }
        }


        private int codiceattivita;
        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set { codiceattivita = value; OnPropertyChanged("CodiceAttivita"); }
        }


        private string provinciasede;
        public string ProvinciaSede
        {
            get { return provinciasede; }
            set { provinciasede = value; OnPropertyChanged("ProvinciaSede"); }
        }


        /// <summary>
        /// Kept as a string, so any leading zeros are preserved.
        /// </summary>
        private string codiceinvioistat;
        public string CodiceInvioIstat
        {
            get { return codiceinvioistat; }
            set { codiceinvioistat = value; OnPropertyChanged("CodiceInvioIstat"); }
        }


        private string nomeazienda;
        public string NomeAzienda
        {
            get { return nomeazienda; }
            set { nomeazienda = value; OnPropertyChanged("NomeAzienda"); }
        }


        private string indirizzoesercizio;
        public string IndirizzoEsercizio
        {
            get { return indirizzoesercizio; }
            set { indirizzoesercizio = value; OnPropertyChanged("IndirizzoEsercizio"); }
        }


        private string localitaesercizio;
        public string LocalitaEsercizio
        {
            get { return localitaesercizio; }
            set { localitaesercizio = value; OnPropertyChanged("LocalitaEsercizio"); }
        }

    }




}
