/*
 * Bindable record that ties an IdClifor and an IdAnagrafica to the Anagrafica object behind them.
 * It implements IDataErrorInfo with no rules: Error is null, and the indexer sets IsValid to true
 * and returns null for every column. A bound form therefore never shows a validation message for
 * this type.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System.ComponentModel;

namespace MovimentiMagazzino.Model
{
    /// <summary>
    /// Bindable destination row; every setter raises a change notification under the property's own
    /// name, so renaming a property means changing bridator string too.
    /// </summary>
    public class Destinazioni: ZENRELORModel,IDataErrorInfo
    {
        private int id;
        
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private int idclifor;
        
        public int IdClifor
        {
            get { return idclifor; }
            set { idclifor = value; OnPropertyChanged("IdClifor"); }
        }
        /// <summary>
        /// IdAnagrafica and AnagraficaDestinazione are set independently, and nothing here keeps
        /// the id matching the object's.
        /// </summary>
        private int idanagrafica;
        
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
        }

        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Because this always sets IsValid to true, reading any column clears any earlier invalid
        /// state.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string result = null;
                return result;
            }
        }

        private Anagrafica anagraficadestinazione;

        public Anagrafica AnagraficaDestinazione
        {
            get { return anagraficadestinazione; }
            // Only replacing the whole object raises a notification. Changes made inside the
            // Anagrafica instance are not reported by this class.
            set { anagraficadestinazione = value; OnPropertyChanged("AnagraficaDestinazione"); }
        }        
    }
}
