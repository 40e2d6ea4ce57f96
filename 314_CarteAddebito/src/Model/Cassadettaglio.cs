/*
 * Holds one document line: its type, description, quantity, unit and total value, VAT code, and
 * links to service, department, deposit and deferred documents, with each setter raising a change
 * notification. Valore is stored as given and is not derived from Quantita and ValoreUnitario in
 * this class. The validation indexer requires only a non-zero IdCassa.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace CarteAddebito.Model
{
    /// <summary>
    /// One line of a cash document, linked to bridator header by IdCassa.
    /// </summary>
    public class Cassadettaglio : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idcassa;
        private string tipo;
        private string descrizione;
        private int? idservizi;
        private int? idreparto;
        private int? idcassaacconto;
        /// <summary>
        /// The amounts are nullable, so an unset quantity or value is null rather than 0, and
        /// nothing here fills one in from the others.
        /// </summary>
        private decimal? quantita;
        private decimal? valoreunitario;
        private decimal? valore;
        private string codiceiva;
        private short? numeroospiti;
        private short? ordine;
        private int? idcassadifferita;
        private DateTime? dataerogazione;
        private int? idgestionepuntiaddebito;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdCassa
        {
            get { return idcassa; }
            set { idcassa = value; OnPropertyChanged("IdCassa"); }
        }

        [LunghezzaMax(1)] 
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        [LunghezzaMax(50)] 
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        public int? IdServizi
        {
            get { return idservizi; }
            set { idservizi = value; OnPropertyChanged("IdServizi"); }
        }

        public int? IdReparto
        {
            get { return idreparto; }
            set { idreparto = value; OnPropertyChanged("IdReparto"); }
        }

        public int? IdCassaAcconto
        {
            get { return idcassaacconto; }
            set { idcassaacconto = value; OnPropertyChanged("IdCassaAcconto"); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged("Quantita"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ValoreUnitario
        {
            get { return valoreunitario; }
            set { valoreunitario = value; OnPropertyChanged("ValoreUnitario"); }
        }

        /// <summary>
        /// Set independently of Quantita and ValoreUnitario: a quantity of 2 at 10 each does not
        /// make Valore 20 unless a caller sets it.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Valore
        {
            get 
            { return valore; }
            set { valore = value; OnPropertyChanged("Valore");
            }
        }

        [LunghezzaMax(10)] 
        public string CodiceIva
        {
            get { return codiceiva; }
            set { codiceiva = value; OnPropertyChanged("CodiceIva"); }
        }

        public short? NumeroOspiti
        {
            get { return numeroospiti; }
            set { numeroospiti = value; OnPropertyChanged("NumeroOspiti"); }
        }

        /// <summary>
        /// Only stored; nothing in this class sorts lines by it.
        /// </summary>
        public short? Ordine
        {
            get { return ordine; }
            set { ordine = value; OnPropertyChanged("Ordine"); }
        }

        public int? IdCassaDifferita
        {
            get { return idcassadifferita; }
            set { idcassadifferita = value; OnPropertyChanged("IdCassaDifferita"); }
        }

        #region IDataErrorInfo
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Example: a line whose IdCassa is still 0 returns "Campo obbligatorio" for "IdCassa" and
        /// sets IsValid false; asking for any other column returns null but leaves IsValid false as
        /// well.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // The reset to true lets a line that was invalid become valid once IdCassa is set.
                IsValid = true;
                string strMessage = "Campo obbligatorio";

                string result = null;

                if (IdCassa == 0)
                {
                    IsValid = false;

                    if (columnName == "IdCassa")
                        result = strMessage;
                }

                // Every column other than IdCassa always gets null, so no other field is ever
                // reported as missing.
                return result;
            }
        }
        #endregion

        /// <summary>
        /// These two properties follow the same notify-on-set pattern as the others, written with
        /// expression-bodied getters.
        /// </summary>
        public DateTime? DataErogazione { get => dataerogazione; set { dataerogazione = value; OnPropertyChanged("DataErogazione");  }   }
        public int? IdGestionePuntiAddebito { get => idgestionepuntiaddebito; set { idgestionepuntiaddebito = value; OnPropertyChanged("IdGestionePuntiAddebito");  } }

        /// <summary>
        /// Leaves every field at its default, so a new line fails validation until IdCassa is
        /// assigned.
        /// </summary>
        public Cassadettaglio()
        {
           
        }
    }
}
