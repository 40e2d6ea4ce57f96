/*
 * Models one amount record tied to a work relationship and a type id, with an issue date, an
 * optional IdCedolini link and an Anagrafica whose name is read through NomeDipendente. Setters
 * store the value and then call the inherited OnPropertyChanged. The IDataErrorInfo indexer
 * returns a message for the column it is asked about and also updates IsValid for the whole
 * record.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.ComponentModel;

namespace AccontiCedolini.Model
{
    public class Acconticedolini : ZENRELORModel, IDataErrorInfo
    {
        int id;
        int idrapportolavoro;
        int idcedolinitipi;
        decimal importo;
        DateTime dataemissione;
        int? idcedolini;
        Anagrafica anagrafica;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdRapportoLavoro { get { return idrapportolavoro; } set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); } }
        public int IdCedoliniTipi { get { return idcedolinitipi; } set { idcedolinitipi = value; OnPropertyChanged("IdCedoliniTipi"); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal Importo { get { return importo; } set { importo = value; OnPropertyChanged("Importo"); } }
        public DateTime DataEmissione { get { return dataemissione; } set { dataemissione = value; OnPropertyChanged("DataEmissione"); } }
        public int? IdCedolini { get { return idcedolini; } set { idcedolini = value; OnPropertyChanged("IdCedolini"); } }

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset here, and then all four checks run whatever columnName is, so
                // it ends up describing the whole record. For example, with IdRapportoLavoro=5 and
                // Importo=0, asking for "IdRapportoLavoro" returns null but still leaves IsValid
                // false.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string retVal = null;
                if (IdRapportoLavoro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdRapportoLavoro") retVal = msg;
                }
                if (IdCedoliniTipi == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCedoliniTipi") retVal = msg;
                }
                // Only exactly 0 counts as missing, so negative amounts pass.
                if (Importo == 0)
                {
                    IsValid = false;
                    if (columnName == "Importo") retVal = msg;
                }
                // DateTime.MinValue is what an unassigned DateTime holds. IdCedolini is nullable
                // and is not checked.
                if (DataEmissione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataEmissione") retVal = msg;
                }
                return retVal;
            }
        }

        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set { anagrafica = value; OnPropertyChanged("Anagrafica"); }

        }

        public string NomeDipendente
        {
            get
            {
                // This throws NullReferenceException while Anagrafica is null. Setting Anagrafica
                // raises a notification for "Anagrafica" only, not for NomeDipendente.
                return Anagrafica.RagionprineVane;
            }
        }
    }
}
