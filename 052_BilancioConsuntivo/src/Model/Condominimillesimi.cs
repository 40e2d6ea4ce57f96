/*
 * Records a unit's thousandths share in one allocation table as a bindable row. Validation covers
 * only the unit id and the table id, so Millesimi itself may be null or zero without failing.
 * Tabella, Descrizione and ValoreRiparto are extra notifying fields outside the checks, carried
 * alongside the stored share.
 */
using Libreria;
using System.ComponentModel;

namespace BilancioConsuntivo.Model
{
    public class Condominimillesimi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        { get => id; set { id = value; OnPropertyChanged(); } }
        private int idcondomino;
        public int IdCondomino
        { get => idcondomino; set { idcondomino = value; OnPropertyChanged(); } }
        private int idtabella;
        public int IdTabella
        { get => idtabella; set { idtabella = value; OnPropertyChanged(); } }
        private decimal? millesimi;
        [CifreIntere(4), CifreDecimali(3)]
        public decimal? Millesimi
        { get => millesimi; set { millesimi = value; OnPropertyChanged(); } }

        // Campo per IDataErrorInfo
        public string Error
        { get { return null; } }
        /// <summary>
        /// Recomputes IsValid from both id checks on each call. It returns "Campo obbligatorio"
        /// only when the requested column is the one that is zero.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgckdati = "Campo obbligatorio";
                string Message = null;
                if (this.IdCondomino == 0) { IsValid = false; if (columnName == "IdCondomino") Message = msgckdati; }
                if (this.IdTabella == 0) { IsValid = false; if (columnName == "IdTabella") Message = msgckdati; }
                return Message;
            }
        }

        private string tabella;

        public string Tabella
        {
            get { return tabella; }
            set { tabella = value; OnPropertyChanged(); }
        }

        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged(); }
        }

        private decimal? valoreriparto;

        public decimal? ValoreRiparto
        {
            get { return valoreriparto; }
            set { valoreriparto = value; OnPropertyChanged(); }
        }
    }
}
