/*
 * Holds one contribution rate row for binding in an editable view: a code, an amount, a material
 * type with its description and a start date. Every setter stores its field and then calls the
 * inherited OnPropertyChanged, so bound controls follow each change. Validation runs through the
 * IDataErrorInfo indexer, which answers for one column and also recomputes the shared IsValid flag
 * across all the required fields.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace LibreriaMagazzino.Model
{
    [Serializable]
    public class ContributoConai : ZENRELORModel, IDataErrorInfo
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
        string codice;
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged();
            }
        }
        decimal contributo;
        [OrdineClasse(Valore = 0)]
        public decimal Contributo
        {
            get { return contributo; }
            set
            {
                contributo = value;
                OnPropertyChanged();
            }
        }
        public string Error => null;
        /// <summary>
        /// Each call resets IsValid to true, then clears it if Codice is null or empty or if
        /// Contributo is zero, whatever column was asked. The message is returned only for the
        /// asked column. For example, with Codice empty and Contributo 5, asking for "Contributo"
        /// returns null yet leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string ret = null;

                if (string.IsNullOrEmpty(Codice)) { IsValid = false; if (columnName == "Codice") ret = messaggio; }
                if (Contributo == 0) { IsValid = false; if (columnName == "Contributo") ret = messaggio; }
                return ret;
            }
        }
        string tipomateriale;
        public string TipoMateriale
        {
            get { return tipomateriale; }
            set
            {
                tipomateriale = value;
                OnPropertyChanged();
            }
        }
        string descrizionetipo;
        public string DescrizioneTipo
        {
            get { return descrizionetipo; }
            set
            {
                descrizionetipo = value;
                OnPropertyChanged();
            }
        }
        DateTime datadecorrenza;
        public DateTime DataDecorrenza
        {
            get { return datadecorrenza; }
            set
            {
                datadecorrenza = value;
                OnPropertyChanged();
            }
        }
    }
}
