/*
 * Holds one row linking a company (IdAziende) to a person record (IdAnagrafica), with a Carica
 * code, a FirmaDichiarazioni flag and two optional dates. Each setter stores the value and calls
 * OnPropertyChanged with the property's exact name, so renaming a property means renaming that
 * string too.
 */
using System;
using System.Windows.Controls;
using Libreria;

namespace Deleghe.Model
{
    public class Aziendecarichprinevani : ZENRELORModel
    {
        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        short idaziende;
        public short IdAziende { get { return idaziende; } set { idaziende = value; OnPropertyChanged("IdAziende"); } }
        int idanagrafica;
        public int IdAnagrafica { get { return idanagrafica; } set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); } }
        bool firmadichiarazioni;
        public bool FirmaDichiarazioni { get { return firmadichiarazioni; } set { firmadichiarazioni = value; OnPropertyChanged("FirmaDichiarazioni"); } }
        Byte carica;
        [CifreIntere(2)]
        public Byte Carica { get { return carica; } set { carica = value; OnPropertyChanged("Carica"); } }
        /// <summary>
        /// Both dates are nullable, so either may be left unset instead of holding a default date.
        /// </summary>
        DateTime? datanomina;
        public DateTime? DataNomina { get { return datanomina; } set { datanomina = value; OnPropertyChanged("DataNomina"); } }
        DateTime? datafinenomina;
        public DateTime? DataFineNomina { get { return datafinenomina; } set { datafinenomina = value; OnPropertyChanged("DataFineNomina"); } }
        

    }
}
