/*
 * Holds one contribution row: a code, an amount, the material type with its description, and a
 * start date. Every setter raises a property-change notification through the base class. The row
 * implements IDataErrorInfo, so bindings ask the indexer once per column. The indexer also sets
 * IsValid for the whole row. The view model fills TipoMateriale, DescrizioneTipo and
 * DataDecorrenza after reading rows, and on save it builds Codice from the type and the date.
 */
using System;
using Libreria;

namespace Conai.Model
{
    public class ContributoConai : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private string codice;
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        private decimal contributo;
        [OrdineClasse(Valore = 0)]
        public decimal Contributo
        {
            get { return contributo; }
            set
            {
                contributo = value;
                OnPropertyChanged("Contributo");
            }
        }
        public string Error => null;
        /// <summary>
        /// Each call rechecks both required fields, whatever column is asked. IsValid therefore
        /// reflects the whole row, but only the asked column gets the message. Example: Codice
        /// empty, Contributo 5, columnName "Contributo" gives IsValid false and returns null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string e = "Campo obbligatorio";
                string errore = null;
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        errore = e;
                }
                // A zero amount counts as missing, so a row with Contributo 0 is never valid.
                if (Contributo == 0)
                {
                    IsValid = false;
                    if (columnName == "Contributo")
                        errore = e;
                }
                return errore;
            }
        }
        private string tipomateriale;
        public string TipoMateriale
        {
            get { return tipomateriale; }
            set
            {
                tipomateriale = value;
                OnPropertyChanged("TipoMateriale");
            }
        }
        private string descrizionetipo;

        public string DescrizioneTipo
        {
            get { return descrizionetipo; }
            set
            {
                descrizionetipo = value;
                OnPropertyChanged("DescrizioneTipo");
            }
        }
        private DateTime datadecorrenza;
        public DateTime DataDecorrenza
        {
            get { return datadecorrenza; }
            set
            {
                datadecorrenza = value;
                OnPropertyChanged("DataDecorrenza");
            }
        }
    }
}
