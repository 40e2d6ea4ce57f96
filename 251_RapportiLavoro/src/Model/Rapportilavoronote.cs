/*
 * Bindable dated note attached to a work relationship id, with IDataErrorInfo validation that
 * requires the id, the date and the text. Every lookup resets the base IsValid flag and re-runs
 * all three checks. It returns a message only for the column asked about, and Error is always
 * null.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace RapportiLavoro.Model
{
    public class Rapportilavoronote : ZENRELORModel, IDataErrorInfo
    {
        private int id;

        private int idrapportolavoro;

        private DateTime data;

        private string nota;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); }
        }

        public DateTime Data
        {
            get { return data; }
            set { data = value; OnPropertyChanged("Data"); }
        }

        public string Nota
        {
            get { return nota; }
            set { nota = value; OnPropertyChanged("Nota"); }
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

                string msgobbligatorio = "Campo obbligatorio";

                string msg = null;

                if (IdRapportoLavoro == 0)
                {
                    IsValid = false;

                    if (columnName == "IdRapportoLavoro")
                        msg = msgobbligatorio;
                }

                // DateTime.MinValue is the default of an unset DateTime, so a note whose Data was
                // never assigned is reported as missing.
                if (Data == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "Data")
                        msg = msgobbligatorio;
                }

                // IsNullOrEmpty treats a whitespace-only Nota such as " " as present, so it passes
                // this check.
                if (string.IsNullOrEmpty(Nota))
                {
                    IsValid = false;
                    if (columnName == "Nota")
                        msg = msgobbligatorio;
                }

                return msg;
            }
        }
    }
}
