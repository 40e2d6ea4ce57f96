/*
 * Holds one detail row of a journal entry: line number, description, VAT code, unit, quantity,
 * unit price and total. Each setter stores its value and notifies under the property name. The
 * IDataErrorInfo indexer checks every field, treating a numeric 0 or a null or empty string as
 * missing. It returns the message only for the column asked.
 */
using System.ComponentModel;


using Libreria;

namespace LibreriaContabilita.Model
{
    public class Primanotadettagliofe : ZENRELORModel, IDataErrorInfo
    {
        private int id, idprimanota, rigo;
        private string descrizione;
        private string codiceiva;
        private string um;
        private decimal quantita;
        private decimal prezzounitario;
        private decimal prezzototale;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdPrimaNota { get { return idprimanota; } set { idprimanota = value; OnPropertyChanged("IdPrimaNota"); } }
        [CifreIntere(2)]
        public int Rigo { get { return rigo; } set { rigo = value; OnPropertyChanged("Rigo"); } }
        [LunghezzaMax(100)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        [LunghezzaMax(10)]
        public string CodiceIva { get { return codiceiva; } set { codiceiva = value; OnPropertyChanged("CodiceIva"); } }
        [LunghezzaMax(3)]
        public string UM { get { return um; } set { um = value; OnPropertyChanged("UM"); } }
        [CifreIntere(7)][CifreDecimali(5)]
        public decimal Quantita { get { return quantita; } set { quantita = value; OnPropertyChanged("Quantita"); } }
        [CifreIntere(6)][CifreDecimali(6)]
        public decimal PrezzoUnitario { get { return prezzounitario; } set { prezzounitario = value; OnPropertyChanged("PrezzoUnitario"); } }
        /// <summary>
        /// PrezzoTotale is stored as given. Nothing here computes it from Quantita and
        /// PrezzoUnitario, so the three values can disagree.
        /// </summary>
        [CifreIntere(8)][CifreDecimali(6)]
        public decimal PrezzoTotale { get { return prezzototale; } set { prezzototale = value; OnPropertyChanged("PrezzoTotale"); } }

        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                // Each of the eight checks below runs on every lookup, whatever column is asked.
                // So IsValid ends false if any field fails, while the returned text covers only
                // the named column. With only Quantita at 0, asking for "Descrizione" returns
                // null, yet IsValid is false.
                IsValid = true;
                string ritorno = "Campo obbligatorio";
                string risultato = null;

                if (this.IdPrimaNota == 0) { IsValid = false; if (columnName == "IdPrimaNota") risultato = ritorno; }
                if (this.Rigo == 0) { IsValid = false; if (columnName == "Rigo") risultato = ritorno; }
                // IsNullOrEmpty lets a string of spaces pass as filled in.
                if (string.IsNullOrEmpty(this.Descrizione)) { IsValid = false; if (columnName == "Descrizione") risultato = ritorno; }
                if (string.IsNullOrEmpty(this.CodiceIva)) { IsValid = false; if (columnName == "CodiceIva") risultato = ritorno; }
                if (string.IsNullOrEmpty(this.UM)) { IsValid = false; if (columnName == "UM") risultato = ritorno; }
                // Only exactly 0 fails; negative quantities and prices pass these checks.
                if (this.Quantita == 0) { IsValid = false; if (columnName == "Quantita") risultato = ritorno; }
                if (this.PrezzoUnitario == 0) { IsValid = false; if (columnName == "PrezzoUnitario") risultato = ritorno; }
                if (this.PrezzoTotale == 0) { IsValid = false; if (columnName == "PrezzoTotale") risultato = ritorno; }

                return risultato;
            }
        }
    }
}
