/*
 * Holds bindable records for a bank account linked to a person through IdAnagrafica, a flat set of
 * text fields for a badge, and an id/description pair for attendance types. Conticorrenti notifies
 * on every set through the inherited OnPropertyChanged. Tesserini and TipiPresenze use
 * auto-properties, so assigning them raises no change notification.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class Conticorrenti : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return this.id; }
            set { this.id = value; this.OnPropertyChanged("Id"); }
        }

        int idanagrafica;
        public int IdAnagrafica
        {
            get { return this.idanagrafica; }
            set { this.idanagrafica = value; this.OnPropertyChanged("IdAnagrafica"); }
        }

        string iban;
        /// <summary>
        /// LunghezzaMax gives Iban and Intestatario the same maximum length of 27.
        /// </summary>
        [LunghezzaMax(27)]
        public string Iban
        {
            get { return this.iban; }
            set { this.iban = value; this.OnPropertyChanged("Iban"); }
        }

        bool? swpredefinito;
        /// <summary>
        /// Nullable, so a reader has to handle null as a third state apart from true and false.
        /// </summary>
        public bool? swPredefinito
        {
            get { return this.swpredefinito; }
            set { this.swpredefinito = value; this.OnPropertyChanged("swPredefinito"); }
        }

        string intestatario;
        [LunghezzaMax(27)]
        public string Intestatario
        {
            get { return this.intestatario; }
            set { this.intestatario = value; this.OnPropertyChanged("Intestatario"); }
        }

        string descrizione;
        public string Descrizione
        {
            get { return this.descrizione; }
            set { this.descrizione = value; this.OnPropertyChanged("Descrizione"); }
        }

    }

    public class Tesserini : ZENRELORModel
    {
        public string AziendaNome { get; set; }
        public string AziendaCF { get; set; }
        public string AziendaIndirizzo { get; set; }
        public string AziendaCitta { get; set; }
        public string Cognome { get; set; }
        public string Nome { get; set; }
        public string LuogoNascita { get; set; }
        /// <summary>
        /// The dates are kept as strings, so assigning them does no parsing and no format check.
        /// </summary>
        public string DataNascita { get; set; }
        public string Qualifica { get; set; }
        public string DataAssunzione { get; set; }
        public string Matricola { get; set; }
        public string PercorsoFoto { get; set; }
    }

    public class TipiPresenze : ZENRELORModel
    {
        /// <summary>
        /// A byte, so ids here can only range from 0 to 255.
        /// </summary>
        public byte Id { get; set; }
        public string Descrizione { get; set; }
    }
}
