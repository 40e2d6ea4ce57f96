/*
 * Holds one history entry for a subject's name and addresses as bindable properties, each setter
 * storing its field and calling OnPropertyChanged with the property name. The IDataErrorInfo
 * indexer checks two required values on every call, DataFineValidita and RagionprineVane. It
 * clears IsValid when either check fails, whichever column was asked for, but returns the message
 * only for the matching column. DataFineValidita is a non-nullable DateTime that starts at
 * DateTime.MinValue, so a newly built entry fails that check until a date is assigned.
 */
using System;
using Libreria;

using System.ComponentModel;
using System.Windows;

namespace GestioneAnagrafica.Model
{
    /// <summary>
    /// Unlike Anagrafica, this class carries no Serializable attribute.
    /// </summary>
    public class Anagraficastorico : ZENRELORModel, IDataErrorInfo
    {
        public Anagraficastorico()
        {

        }
        public string Error
        {
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string msg = "Campo obbligatorio";

                string result = null;

                // DateTime.MinValue is the field's default, so here it means no date set. For
                // example, on a new entry, asking for "IndirizzoLegale" returns null yet leaves
                // IsValid false.
                if (DataFineValidita == DateTime.MinValue)
                {
                    IsValid = false;

                    if (columnName == "DataFineValidita")
                        result = msg;
                }


                // Checked after the date rule and independently of it, so IsValid ends false if
                // either rule fails.
                if (string.IsNullOrEmpty(RagionprineVane))
                {
                    IsValid = false;

                    if (columnName == "RagionprineVane")
                        result = msg;
                }

                // At most one message is set, because each check only matches bridator own column name.
                return result;
            }
        }

        private int id;
        public int Id
        {
            get
            { return id; }
            set
            { id = value; OnPropertyChanged("Id"); }
        }

        private DateTime datafinevalidita;
        /// <summary>
        /// Non-nullable, unlike the date fields in Anagrafica, so an empty date can only appear as
        /// DateTime.MinValue.
        /// </summary>
        public DateTime DataFineValidita
        {
            get
            { return datafinevalidita; }
            set
            { datafinevalidita = value; OnPropertyChanged("DataFineValidita"); }
        }

        private string ragionprinevane;
        [LunghezzaMax(60)]
        public string RagionprineVane
        {
            get
            { return ragionprinevane; }
            set
            { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
        }

        private int? tipologiaindirizzolegale;
        public int? TipologiaIndirizzoLegale
        {
            get
            { return tipologiaindirizzolegale; }
            set
            { tipologiaindirizzolegale = value; OnPropertyChanged("TipologiaIndirizzoLegale"); }
        }

        private string indirizzolegale;
        [LunghezzaMax(35)]
        public string IndirizzoLegale
        {
            get
            { return indirizzolegale; }
            set
            { indirizzolegale = value; OnPropertyChanged("IndirizzoLegale"); }
        }

        private string numerocivicolegale;
        [LunghezzaMax(10)]
        public string NumeroCivicoLegale
        {
            get
            { return numerocivicolegale; }
            set
            { numerocivicolegale = value; OnPropertyChanged("NumeroCivicoLegale"); }
        }

        private string comunelegale;
        [LunghezzaMax(4)]
        public string ComuneLegale
        {
            get
            { return comunelegale; }
            set
            { comunelegale = value; OnPropertyChanged("ComuneLegale"); }
        }

        private string localitalegale;
        [LunghezzaMax(35)]
        [ToUpper(true)]
        public string LocalitaLegale
        {
            get
            { return localitalegale; }
            set
            { localitalegale = value; OnPropertyChanged("LocalitaLegale"); }
        }

        private string caplegale;
        [LunghezzaMax(10)]
        public string CapLegale
        {
            get
            { return caplegale; }
            set
            { caplegale = value; OnPropertyChanged("CapLegale"); }
        }

        private string indirizzodomicilio;
        [LunghezzaMax(35)]
        public string IndirizzoDomicilio
        {
            get
            { return indirizzodomicilio; }
            set
            { indirizzodomicilio = value; OnPropertyChanged("IndirizzoDomicilio"); }
        }

        private string comunedomicilio;
        [LunghezzaMax(4)]
        [ToUpper(true)]
        public string ComuneDomicilio
        {
            get
            { return comunedomicilio; }
            set
            { comunedomicilio = value; OnPropertyChanged("ComuneDomicilio"); }
        }

        private int? capdomicilio;
        [CifreIntere(5)]
        [RiempiConZeri(true)]
        public int? CapDomicilio
        {
            get
            { return capdomicilio; }
            set
            { capdomicilio = value; OnPropertyChanged("CapDomicilio"); }
        }

        private int idanagrafica;
        /// <summary>
        /// A plain int, reading 0 until a value is assigned.
        /// </summary>
        public int IdAnagrafica
        {
            get
            { return idanagrafica; }
            set
            { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
        }
    }
}
