/*
 * Stores one row of a contact's state history and validates it for WPF through IDataErrorInfo; the
 * view model loads a list of these rows in StoricoStati after a contact is opened or its state is
 * changed.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace MatrimoniContatti.Model
{
    public class Matrimonicontattistorico : ZENRELORModel,IDataErrorInfo
    {

        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int? idcontatto;

        public int? IdContatto
        {
            get { return idcontatto; }
            set {
                idcontatto = value;  OnPropertyChanged("IdContatto"); }
        }

          
        private DateTime data;

        public DateTime Data
        {
            get { return data; }
            set { data = value; OnPropertyChanged("Data"); }
        }

        private string stato;

        [LunghezzaMax(2)]
        public string Stato
        {
            get { return stato; }
            set { stato = value; OnPropertyChanged("Stato"); }
        }

        private string descrizionestato;

        public string DescrizioneStato
        {
            get { return descrizionestato; }
            set { descrizionestato = value; OnPropertyChanged("DescrizioneStato"); }
        }




        public string Error
        {

            // Returning null reports no error for the object as a whole; checks are done per
            // column by the indexer.
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {

                // IsValid is reset on each call and then every rule is checked, whatever column is
                // asked for. It therefore describes the whole row, while the returned message
                // concerns only the requested column. For example, with Id 0 and a Stato set,
                // asking for "Stato" returns null but leaves IsValid false.
                IsValid = true;

                var msgobbligatorio = "Campo obbligatorio";
                string result = null;


                if (Id == 0)
                {
                    IsValid = false;
                    if (columnName == "Id") result = msgobbligatorio;
                }

                // DateTime.MinValue is the default of a DateTime that was never set.
                if (Data == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "Data") result = msgobbligatorio;
                }

                if (string.IsNullOrEmpty(Stato))
                {
                    IsValid = false;
                    if (columnName == "Stato") result = msgobbligatorio;
                }
                return result;

            }
        }
    }
      
}
