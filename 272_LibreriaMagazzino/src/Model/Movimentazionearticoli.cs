/*
 * Represents one detail row of a warehouse movement line, identified by
 * IdMovimentiMagazzinoArticoli, with quantity, expiry, lot, serial, fishing codes, a zero-balance
 * flag and an optional referent. Editable fields write their field, call the inherited
 * OnPropertyChanged and carry size attributes from Libreria. IdArticolo, IdDeposito and the
 * display fields at the end are plain auto-properties with no notification. The IDataErrorInfo
 * indexer answers per column and recomputes the shared IsValid flag over the required fields.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace LibreriaMagazzino.Model
{
    [Serializable]
    public class Movimentazionearticoli : ZENRELORModel, IDataErrorInfo
    {
        int id;
        public int Id 
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged();
            }
        }
        int idmovimentimagazzinoarticoli;
        public int IdMovimentiMagazzinoArticoli
        {
            get { return idmovimentimagazzinoarticoli; }
            set
            {
                idmovimentimagazzinoarticoli = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// IdArticolo and IdDeposito raise no change notification, so assigning them after binding
        /// does not refresh the view.
        /// </summary>
        public int IdArticolo { get; set; }

        public int IdDeposito { get; set; }

        DateTime? datascadenza;
        public DateTime? DataScadenza
        {
            get { return datascadenza; }
            set
            {
                datascadenza = value;
                OnPropertyChanged();
            }
        }
        string lotto;
        [LunghezzaMax(20)]
        public string Lotto
        {
            get { return lotto; }
            set
            {
                lotto = value;
                OnPropertyChanged();
            }
        }
        string matricola;
        [LunghezzaMax(30)]
        public string Matricola
        {
            get { return matricola; }
            set
            {
                matricola = value;
                OnPropertyChanged();
            }

        }
        
        decimal quantita;
        /// <summary>
        /// The class never reads CifreIntere or CifreDecimali itself; its indexer only checks that
        /// Quantita is not zero.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(5)]
        public decimal Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged();
            }
        }
        bool? swsaldozero;
        public bool? swSaldoZero
        {
            get { return swsaldozero; }
            set
            {
                swsaldozero = value;
                OnPropertyChanged();
            }
        }
        int? idreferente;
        public int? IdReferente
        {
            get { return idreferente; }
            set 
            {
                idreferente = value;
                OnPropertyChanged();
            }
        }
        string codiceoriginepesca;
        [LunghezzaMax(12)]
        public string CodiceOriginePesca
        {
            get { return codiceoriginepesca; }
            set
            {
                codiceoriginepesca = value;
                OnPropertyChanged();
            }
        }
        string codicemodalitapesca;
        [LunghezzaMax(12)]
        public string CodiceModalitaPesca
        {
            get { return codicemodalitapesca; }
            set
            {
                codicemodalitapesca = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// GestioneLotti, Deposito, DataDocumento and RagionprineVaneReferente are plain
        /// auto-properties with no notification. DataDocumento is non-nullable, so when unset it
        /// holds DateTime.MinValue.
        /// </summary>
        public string GestioneLotti { get; set; }
        public string Deposito { get; set; }

        public DateTime DataDocumento { get; set; }
        public string RagionprineVaneReferente { get; set; }

        public string Error
        {
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string ret = null;

                // Zero counts as missing: a row that is not yet linked to bridator movement line cannot
                // be accepted.
                if (IdMovimentiMagazzinoArticoli == 0) { IsValid = false; if (columnName == "IdMovimentiMagazzinoArticoli") ret = messaggio; }
                // A zero quantity fails like an empty field, but a negative one passes. Because
                // each call resets IsValid to true first, the flag reflects every check even when
                // another column is asked: with Quantita 0, asking for "Lotto" returns null with
                // IsValid false.
                if (Quantita == 0) { IsValid = false; if (columnName == "Quantita") ret = messaggio; }
                return ret;
            }
        }
    }
}
