/*
 * Holds the licensee and its modules as bindable objects for the activation form. Cliente raises
 * PropertyChanged for its name, licence, workstation count, activation code and activation date.
 * It implements IDataErrorInfo, so WPF validation both fetches per-field messages and refreshes
 * the inherited IsValid flag that enables the commands. Moduli pairs a module's expiry date with a
 * Selezionato flag that the form keeps in step with it.
 */
using System;
using System.Collections.Generic;
using Libreria;
using System.ComponentModel;
using System.Windows;

namespace Attivazione.Model
{
    public class Cliente : ZENRELORModel, IDataErrorInfo
    {
        public Byte IdCliente { get; set; }

        string ragionprinevane;
        [LunghezzaMax(50)]
        public string RagionprineVane
        {
            get
            {
                return ragionprinevane;
            }
            set
            {

                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");

            }

        }

        int licenzauso;
        [CifreIntere(5)]
        public int LicenzaUso
        {
            get
            {
                return licenzauso;
            }
            set
            {

                licenzauso = value;
                OnPropertyChanged("LicenzaUso");

            }

        }

        byte nrpostazioni;
        [CifreIntere(3)]
        public byte NrPostazioni
        {
            get
            {
                return nrpostazioni;
            }
            set
            {

                nrpostazioni = value;
                OnPropertyChanged("NrPostazioni");

            }

        }

        string attivazione;
        [LunghezzaMax(20)]
        public string Attivazione
        {
            get
            {
                return attivazione;
            }
            set
            {

                attivazione = value;
                OnPropertyChanged("Attivazione");

            }

        }

        /// <summary>
        /// These auto-properties raise no PropertyChanged, so changes made to them in code are not
        /// pushed to the form.
        /// </summary>
        [LunghezzaMax(20)]
        public string CodiceInternet { get; set; }

        [LunghezzaMax(20)]
        public string PasswordInternet { get; set; }

        public string Seriale { get; set; }

        public bool? swCloud { get; set; }

        public int? NumeroCedoliniAnno { get; set; }

        public List<Moduli> ListaModuli { get; set; }

        DateTime dataattivazione;
        public DateTime DataAttivazione
        {
            get
            {
                return dataattivazione;
            }
            set
            {
                dataattivazione = value;
                OnPropertyChanged("DataAttivazione");
            }
        }

        public Cliente()
        {
            // Defaults to 28 February of the next calendar year. This is the date the form stamps
            // on newly ticked modules, and the same date Rinnovo extends to.
            DataAttivazione = new DateTime(DateTime.Now.Year + 1, 2, 28);
        }

        #region IDataErrorInfo Members

        public string Error
        {
            // Returning null means no object-level error is reported; only the per-field messages
            // from the indexer are used.
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {

                // Every call re-checks all five fields, so IsValid reflects the whole object
                // whichever column was asked, while a message is returned only for that column.
                // For example, with an empty name and LicenzaUso 5, asking for "LicenzaUso"
                // returns null but still leaves IsValid false.
                IsValid = true;

                string error = "Campo obbligatorio";
                string messaggio = null;

                if (String.IsNullOrEmpty(RagionprineVane)) { IsValid = false; if (columnName == "RagionprineVane") messaggio = error; }
                if (LicenzaUso == 0) { IsValid = false; if (columnName == "LicenzaUso") messaggio = error; }
                if (this.NrPostazioni == 0) { IsValid = false; if (columnName == "NrPostazioni") messaggio = error; }
                if (String.IsNullOrEmpty(this.Attivazione)) { IsValid = false; if (columnName == "Attivazione") messaggio = error; }
                // The constructor sets a real date, so this check fails only if DataAttivazione is
                // later set to DateTime.MinValue.
                if (DataAttivazione == DateTime.MinValue) { IsValid = false; if (columnName == "DataAttivazione") messaggio = error; }

                return messaggio;
            }
        }

        #endregion
    }



    public class Moduli : ZENRELORModel, ICloneable
    {
        public byte Id { get; set; }

        public string Descrizione { get; set; }
        /// <summary>
        /// Null marks the module as not active. The provider and the form both treat a set date as
        /// selected.
        /// </summary>
        DateTime? datascadenza = null;
        public DateTime? DataScadenza
        {
            get
            {
                return datascadenza;
            }
            set
            {

                datascadenza = value;
                OnPropertyChanged("DataScadenza");
            }

        }

        bool selezionato;
        public bool Selezionato
        {
            get
            {
                return selezionato;
            }
            set
            {

                // Unlike DataScadenza, this raises no PropertyChanged, so code changes to it reach
                // the CheckBox only when bridator binding rereads it.
                selezionato = value;
            }

        }
    }
}
