/*
 * Bindable monthly entry linked by IdRapportiLavoroVarianti, holding an AnnoMese, a Causale, an
 * optional Imponibile, an Importo, an Identificativo and an AnnoMeseDm. It also carries
 * Dipendente, Qualifica and Matricola fields. It implements IDataErrorInfo so a bound view can ask
 * for a message per column. Each such lookup also recomputes the base class's IsValid flag across
 * every required field.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel;
using Libreria;

namespace RapportiLavoro.Model
{
    public class Rapportilavoroinfoagg : ZENRELORModel, IDataErrorInfo
    {
        private int id;

        private int idrapportilavorovarianti;

        private int annomese;

        private string causale;

        private int? imponibile;

        private decimal importo;

        private string identificativo;

        private int annomesedm;

        private string dipendente;
        private string qualifica;
        private int matricola;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdRapportiLavoroVarianti
        {
            get { return idrapportilavorovarianti; }
            set { idrapportilavorovarianti = value; OnPropertyChanged("IdRapportiLavoroVarianti"); }
        }

        public int AnnoMese
        {
            get { return annomese; }
            set { annomese = value; OnPropertyChanged("AnnoMese"); }
        }

        [LunghezzaMax(4)]
        public string Causale
        {
            get { return causale; }
            set { causale = value; OnPropertyChanged("Causale"); }
        }

        public int? Imponibile
        {
            get { return imponibile; }
            set { imponibile = value; OnPropertyChanged("Imponibile"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
        }

        [LunghezzaMax(40)]
        public string Identificativo
        {
            get { return identificativo; }
            set { identificativo = value; OnPropertyChanged("Identificativo"); }
        }

        public int AnnoMeseDm
        {
            get { return annomesedm; }
            set { annomesedm = value; OnPropertyChanged("AnnoMeseDm"); }
        }

        public string Error
        {
            // Always returns null, so no object-level error is reported. All messages come through
            // the indexer.
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset here and then cleared by any failing check, so after a single
                // lookup it reflects all five required fields, not just columnName. For example,
                // with Causale empty and AnnoMese 0, asking for "Qualifica" returns null but
                // leaves IsValid false. Asking for "Causale" returns "Campo obbligatorio".
                IsValid = true;

                string msgobbligatorio = "Campo obbligatorio";

                string msg = null;

                if (IdRapportiLavoroVarianti == 0)
                {
                    IsValid = false;

                    if (columnName == "IdRapportiLavoroVarianti")
                        msg = msgobbligatorio;
                }

                if (AnnoMese == 0)
                {
                    IsValid = false;
                    if (columnName == "AnnoMese")
                        msg = msgobbligatorio;
                }

                if (string.IsNullOrEmpty(Causale))
                {
                    IsValid = false;
                    if (columnName == "Causale")
                        msg = msgobbligatorio;
                }

                // Zero counts as missing, so an entry whose Importo is exactly 0 can never pass.
                // Imponibile, Identificativo, Dipendente, Qualifica and Matricola are not checked
                // at all.
                if (Importo == 0)
                {
                    IsValid = false;
                    if (columnName == "Importo")
                        msg = msgobbligatorio;
                }

                if (AnnoMeseDm == 0)
                {
                    IsValid = false;
                    if (columnName == "AnnoMeseDm")
                        msg = msgobbligatorio;
                }

                // Only one check can match a given columnName, so msg is either null or the
                // required-field message.
                return msg;
            }
        }

        public string Dipendente
        {
            get { return dipendente; }
            set { dipendente = value; OnPropertyChanged("Dipendente"); }
        }

        public string Qualifica
        {
            get { return qualifica; }
            set { qualifica = value; OnPropertyChanged("Qualifica"); }
        }

        public int Matricola
        {
            get { return matricola; }
            set { matricola = value; OnPropertyChanged("Matricola"); }
        }

        /// <summary>
        /// An auto-property with no change notification, unlike the rest of the class.
        /// </summary>
        public bool Selezione { get; set; }
    }
}
