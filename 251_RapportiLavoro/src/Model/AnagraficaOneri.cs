/*
 * Holds one expense entry for a person record (IdAnagrafica), a table (IdTabella) and a year, and
 * raises a change notification from every setter. Setting ImportoSpesa also fills
 * AmmontareDetrazione at 19% of it. The IDataErrorInfo indexer returns a required-field message
 * for IdAnagrafica or Anno, and on every call it recomputes the inherited IsValid flag from both
 * fields.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System.ComponentModel;

namespace RapportiLavoro.Model
{
    public class AnagraficaOneri : ZENRELORModel,IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idanagrafica;

        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }

        private int idtabella;

        public int IdTabella
        {
            get { return idtabella; }
            set { idtabella = value;
                OnPropertyChanged("IdTabella");
            }
        }

        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        private int anno;

        public int Anno
        {
            get { return anno; }
            set { anno = value;
                OnPropertyChanged("Anno");
            }
        }

        private int? importospesa;

        public int? ImportoSpesa
        {
            get { return importospesa; }
            set { importospesa = value;
                // A null amount leaves AmmontareDetrazione at its last value. Any other amount
                // recomputes it: 1000 gives 1000 * 0.19 = 190.00. Its notification is raised
                // before the one for ImportoSpesa.
                if (value != null)
                    AmmontareDetrazione = value * 0.19M;
                OnPropertyChanged("ImportoSpesa");
            }
        }

        private decimal? ammontaredetrazione;

        public decimal? AmmontareDetrazione
        {
            get { return ammontaredetrazione; }
            set { ammontaredetrazione = value;
                OnPropertyChanged("AmmontareDetrazione");
            }
        }

        public string Error
        {
            // No object-level message is given; every error comes per column from the indexer.
            get { return null; }
        }

        public string this[string columnName] {
            get {
                // After any column query, IsValid reflects both checks, not only the column that
                // was asked for.
                IsValid = true;
                string mess = "Campo obbligatorio";
                string err = null;
                if(this.IdAnagrafica == 0){IsValid = false;if(columnName == "IdAnagrafica")err = mess;};
                if (this.Anno == 0) { IsValid = false; if (columnName == "Anno") err = mess; };
                return err;
            }
        }
    }
}
