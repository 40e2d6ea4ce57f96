/*
 * Models one entry of an account row's ListaPaghe, holding IdModellicontabiliconti, a
 * CodiceProspettoPaghe and a Segno, each passing its name to OnPropertyChanged when set. Only
 * CodiceProspettoPaghe is required; IdModellicontabiliconti is nullable and not checked.
 */
using Libreria;
using System.ComponentModel;

namespace Modellicontabili.Model
{
    public class Modellicontabilicontipaghe : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private int? idmodellicontabiliconti;
        public int? IdModellicontabiliconti
        {
            get => idmodellicontabiliconti;
            set
            {
                idmodellicontabiliconti = value;
                OnPropertyChanged("IdModellicontabiliconti");
            }
        }
        private string codiceprospettopaghe;
        [LunghezzaMax(10)]
        public string CodiceProspettoPaghe
        {
            get => codiceprospettopaghe;
            set
            {
                codiceprospettopaghe = value;
                OnPropertyChanged("CodiceProspettoPaghe");
            }
        }
        private string segno;
        [LunghezzaMax(1)]
        public string Segno
        {
            get => segno;
            set
            {
                segno = value;
                OnPropertyChanged("Segno");
            }
        }

        //Gestione errori dei dati
        public string Error => null;
        /// <summary>
        /// Returns the message only when asked for CodiceProspettoPaghe; any other column name gets
        /// null even while IsValid is false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string errore = "Campo obbligatorio";
                string risultato = null;
                if (string.IsNullOrEmpty(CodiceProspettoPaghe))
                {
                    IsValid = false;
                    if (columnName == "CodiceProspettoPaghe") risultato = errore;
                }

                return risultato;
            }
        }
    }
}
