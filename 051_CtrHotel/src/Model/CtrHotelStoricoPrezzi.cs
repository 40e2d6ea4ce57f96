/*
 * Holds one price-history record: hotel, resource-type and arrangement ids, a start and an end
 * date, an amount, an optional bed count, seven nullable flags, a user name and a sending
 * timestamp. Each setter stores its value and calls the inherited OnPropertyChanged with the
 * property's name. Through IDataErrorInfo, bindings query the string indexer once per column. Each
 * query rechecks all eight required fields, sets the inherited IsValid flag from the whole record,
 * and returns a message only for the column asked about. The seven flags and NumeroLetti take no
 * part in validation.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace CtrHotel.Model
{

    public class Ctrhotelstoricoprezzi : ZENRELORModel, IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        private int idctrhotel;

        public int IdCtrhotel
        {
            get { return idctrhotel; }
            set
            {
                idctrhotel = value;
                OnPropertyChanged(nameof(IdCtrhotel));
            }
        }

        private int idtipologierisorse;

        public int IdTipologieRisorse
        {
            get { return idtipologierisorse; }
            set
            {
                idtipologierisorse = value;
                OnPropertyChanged(nameof(IdTipologieRisorse));
            }
        }

        private DateTime datainiziale;

        public DateTime DataIniziale
        {
            get { return datainiziale; }
            set
            {
                datainiziale = value;
                OnPropertyChanged(nameof(DataIniziale));
            }
        }

        private DateTime datafinale;

        public DateTime DataFinale
        {
            get { return datafinale; }
            set
            {
                datafinale = value;
                OnPropertyChanged(nameof(DataFinale));
            }
        }

        private int idarrangiamento;

        public int IdArrangiamento
        {
            get { return idarrangiamento; }
            set
            {
                idarrangiamento = value;
                OnPropertyChanged(nameof(IdArrangiamento));
            }
        }

        /// <summary>
        /// Null means no bed count; the value is optional and the indexer does not check it.
        /// </summary>
        private int? numeroletti;

        public int? NumeroLetti
        {
            get { return numeroletti; }
            set
            {
                numeroletti = value;
                OnPropertyChanged(nameof(NumeroLetti));
            }
        }

        private decimal valore;

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged(nameof(Valore));
            }
        }

        /// <summary>
        /// Seven nullable flags, swLU to swDO, follow this same pattern; each may be true, false or
        /// null, and the indexer checks none of them.
        /// </summary>
        private bool? swlu;

        public bool? swLU
        {
            get { return swlu; }
            set
            {
                swlu = value;
                OnPropertyChanged(nameof(swLU));
            }
        }

        private bool? swma;

        public bool? swMA
        {
            get { return swma; }
            set
            {
                swma = value;
                OnPropertyChanged(nameof(swMA));
            }
        }

        private bool? swme;

        public bool? swME
        {
            get { return swme; }
            set
            {
                swme = value;
                OnPropertyChanged(nameof(swME));
            }
        }

        private bool? swgi;

        public bool? swGI
        {
            get { return swgi; }
            set
            {
                swgi = value;
                OnPropertyChanged(nameof(swGI));
            }
        }

        private bool? swve;

        public bool? swVE
        {
            get { return swve; }
            set
            {
                swve = value;
                OnPropertyChanged(nameof(swVE));
            }
        }

        private bool? swsa;

        public bool? swSA
        {
            get { return swsa; }
            set
            {
                swsa = value;
                OnPropertyChanged(nameof(swSA));
            }
        }

        private bool? swdo;

        public bool? swDO
        {
            get { return swdo; }
            set
            {
                swdo = value;
                OnPropertyChanged(nameof(swDO));
            }
        }

        /// <summary>
        /// Required: the indexer rejects null or empty, though a string made only of spaces passes
        /// that check.
        /// </summary>
        private string utente;

        [LunghezzaMax(20)]
        public string Utente
        {
            get { return utente; }
            set
            {
                utente = value;
                OnPropertyChanged(nameof(Utente));
            }
        }

        /// <summary>
        /// Required: the indexer rejects the default DateTime.MinValue.
        /// </summary>
        private DateTime dataorainvio;

        public DateTime DataOraInvio
        {
            get { return dataorainvio; }
            set
            {
                dataorainvio = value;
                OnPropertyChanged(nameof(DataOraInvio));
            }
        }

        /// <summary>
        /// Always null: the object-level error of IDataErrorInfo is never reported, so only
        /// per-column messages from the indexer reach bindings.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        // Verifica che IdCtrHotel, IdTipologieRisorse, DataIniziale, DataFinale, IdArrangiamento, Valore, Utente e DataOraInvio non siano vuoti
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset here on every read and cleared by any failing check below, so
                // it describes the whole record, not just columnName. Example: with Utente null
                // and Valore 10, asking for "Valore" returns null but leaves IsValid false.
                IsValid = true;

                string Errore = "Campo obbligatorio";
                string ret = null;

                // columnName is compared with exact, case-sensitive property names; an unknown
                // name never matches, so the read returns null while IsValid is still updated.
                if (this.IdCtrhotel == 0) { IsValid = false; if (columnName == "IdCtrhotel") { ret = Errore; } }
                if (this.IdTipologieRisorse == 0) { IsValid = false; if (columnName == "IdTipologieRisorse") { ret = Errore; } }
                // Each date is checked only for being set, against DateTime.MinValue; the two
                // dates are not compared with each other here.
                if (this.DataIniziale == DateTime.MinValue) { IsValid = false; if (columnName == "DataIniziale") { ret = Errore; } }
                if (this.DataFinale == DateTime.MinValue) { IsValid = false; if (columnName == "DataFinale") { ret = Errore; } }
                if (this.IdArrangiamento == 0) { IsValid = false; if (columnName == "IdArrangiamento") { ret = Errore; } }
                // A Valore of exactly 0 counts as missing, so a zero amount is rejected.
                if (this.Valore == 0) { IsValid = false; if (columnName == "Valore") { ret = Errore; } }
                if (string.IsNullOrEmpty(this.Utente)) { IsValid = false; if (columnName == "Utente") { ret = Errore; } }
                if (this.DataOraInvio == DateTime.MinValue) { IsValid = false; if (columnName == "DataOraInvio") { ret = Errore; } }

                return ret;
            }
        }
    }

}
