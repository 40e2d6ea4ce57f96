/*
 * Model holding description, type and category strings, optional company and activity ids, a code
 * string and two optional amounts. Each setter stores the value and calls OnPropertyChanged. The
 * class has no validation and no length attributes.
 */
namespace Servizi.Model
{
    public class StruttureRicettive : Libreria.ZENRELORModel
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
        /// IdAzienda is a nullable short, the same width as Pacchetti.IdAziende, so values above
        /// 32767 do not fit.
        /// </summary>
        private short? idazienda;
        public short? IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }

        private int? idattivita;
        public int? IdAttivita
        {
            get { return idattivita; }
            set { idattivita = value; OnPropertyChanged("IdAttivita"); }
        }
        private string codiceinvioistat;
        public string CodiceInvioIstat
        {
            get { return codiceinvioistat; }
            set { codiceinvioistat = value; OnPropertyChanged("CodiceInvioIstat"); }
        }

        /// <summary>
        /// ImportoTassaSoggiorno and MaxPernottiTassaSoggiorno are only stored here, and null
        /// leaves them unset. No calculation in this class uses them.
        /// </summary>
        private decimal? importotassasoggiorno;
        public decimal? ImportoTassaSoggiorno
        {
            get { return importotassasoggiorno; }
            set { importotassasoggiorno = value; OnPropertyChanged("ImportoTassaSoggiorno"); }
        }

        private int? maxpernottitassasoggiorno;
        public int? MaxPernottiTassaSoggiorno
        {
            get { return maxpernottitassasoggiorno; }
            set { maxpernottitassasoggiorno = value; OnPropertyChanged("MaxPernottiTassaSoggiorno"); }
        }
        
    }
}
