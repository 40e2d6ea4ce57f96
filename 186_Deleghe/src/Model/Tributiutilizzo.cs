/*
 * Represents one portion of a Tributi amount. IdTributi must point at the parent line, while
 * IdDelega, IdTributoProvenienza and IdUtilizzoProvenienza are optional ids. Setters store the
 * value and call OnPropertyChanged. The IDataErrorInfo indexer re-checks IdTributi, Provenienza
 * and Importo on each call; it keeps IsValid for the whole record and returns a message only for
 * the requested column.
 */
using System.ComponentModel;
using Libreria;

namespace Deleghe.Model
{
    /// <summary>
    /// Part of a tax item's amount assigned to a form; IdTributi links it to bridator parent item and
    /// the parent sums these amounts.
    /// </summary>
    public class Tributiutilizzo : ZENRELORModel, IDataErrorInfo
    {
        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        int idtributi;
        public int IdTributi { get { return idtributi; } set { idtributi = value; OnPropertyChanged("IdTributi"); } }
        string provenienza;
        /// <summary>
        /// Declared with LunghezzaMax(2), whereas Tributi.Provenienza uses 1. Neither setter checks
        /// or truncates the length.
        /// </summary>
        [LunghezzaMax(2)]
        public string Provenienza { get { return provenienza; } set { provenienza = value; OnPropertyChanged("Provenienza"); } }
        decimal importo;
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal Importo { get { return importo; } set { importo = value; OnPropertyChanged("Importo"); } }
        int? iddelega;
        /// <summary>
        /// Nullable, unlike IdTributi, which the indexer requires to be non-zero.
        /// </summary>
        public int? IdDelega { get { return iddelega; } set { iddelega = value; OnPropertyChanged("IdDelega"); } }
        int? idtributoprovenienza;
        public int? IdTributoProvenienza { get { return idtributoprovenienza; } set { idtributoprovenienza = value; OnPropertyChanged("IdTributoProvenienza"); } }
        bool? swmanuale;
        /// <summary>
        /// Nullable flag: null is distinct from false.
        /// </summary>
        public bool? swManuale { get { return swmanuale; } set { swmanuale = value; OnPropertyChanged("swManuale"); } }
        string note;
        [LunghezzaMax(40)]
        public string Note {  get { return note; } set { note = value; OnPropertyChanged("Note"); } }
        int? idutilizzoprovenienza;
        public int? IdUtilizzoProvenienza { get { return idutilizzoprovenienza; } set { idutilizzoprovenienza = value; OnPropertyChanged("IdUtilizzoProvenienza"); } }

        /// <summary>
        /// Always null; errors are reported only per column.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // As in Tributi, IsValid is reset and then cleared by any failing check. For
                // example, asking for "Note" while Importo is 0 returns null but leaves IsValid
                // false.
                IsValid = true;
                string Message = "Campo obbligatorio";
                string str;
                str = null;
                if (IdTributi == 0)
                {
                    IsValid = false;
                    if (columnName == "IdTributi") str = Message;
                }
                if (string.IsNullOrEmpty(this.Provenienza))
                {
                    IsValid = false;
                    if (columnName == "Provenienza") str = Message;
                }
                // Zero fails this check, but negative amounts pass.
                if (Importo == 0)
                {
                    IsValid = false;
                    if (columnName == "Importo") str = Message;
                }
                return str;
            }
        }

        string riferimentodelega;
        public string RiferimentoDelega { get { return riferimentodelega; } set { riferimentodelega = value; OnPropertyChanged("RiferimentoDelega"); } }

        string riferimentotributo;
        public string RiferimentoTributo { get { return riferimentotributo; } set { riferimentotributo = value; OnPropertyChanged("RiferimentoTributo"); } }


    }
}
