using System;
using Libreria;
using System.ComponentModel;

#nullable disable
namespace StruttureRicettive.Model
{
    /// <summary>
    /// A closure period for a facility. Both dates are required; the order of start and end is not
    /// checked here.
    /// </summary>
    public class Strutturericettivechiusure : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get => id;
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private int idstrutturaricettiva;
        public int IdStrutturaRicettiva
        {
            get => idstrutturaricettiva;
            set { idstrutturaricettiva = value; OnPropertyChanged(nameof(IdStrutturaRicettiva)); }
        }

        private DateTime datainizio;

        public DateTime DataInizio
        {
            get => datainizio;
            set { datainizio = value; OnPropertyChanged(nameof(DataInizio)); }
        }

        private DateTime datafine;

        public DateTime DataFine
        {
            get => datafine;
            set { datafine = value; OnPropertyChanged(nameof(DataFine)); }
        }

        #region ERRORS
        //Questa classe implementa la classe IDataErrorInfo. Per ogni dato inserito viene effettuato il controllo 
        //definito qui di sotto
        //La proprietà Error è quella che di solito va a leggere (in automatico) lo strato invocante (in questo caso la maschera)
        //per vedere se ci sono errori segnalati e comportarsi di conseguenza
        public string Error => null;
        /// <summary>
        /// Same pattern as the other models: IsValid reflects every required field, and the message
        /// only the queried column.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                //In questa proprietà indicizzata per ciascun dato dobbiamo implementare tutti i tipi di
                //controllo previsti. FONDAMENTALE (e non intuitivo) che la proprietà IsValid della classe
                //in cursif (quella da cui deriviamo, cioè la ZENRELORModel con la D finale) venga sempre posta a
                //false in caso di errori e sempre lasciata a true (valore di default di ingresso qui dentro)
                //se non ci sono errori. A differenza del classico modo di lavorare che si usava in VB6 e VFP
                //dove una serie di errori via via registrati (che quindi sovrascrivevano il precedente)
                //qui in questa logica invece come ad esempio nell'ASP.NET vale la condizione che in
                //realtà basta che ci sia un solo errore in assoluto e tutta la maschera va segnalata in errore.
                IsValid = true;

                //Se bisogna aggiungere ulteriori messaggi vanno aggiunti qui di seguito
                var errormessage = "Campo obbligatorio";
                string error = null;

                if (IdStrutturaRicettiva == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdStrutturaRicettiva)) error = errormessage;
                }

                // DateTime.MinValue is the default of a non-nullable DateTime, so it stands for a
                // date never set.
                if (DataInizio == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataInizio)) error = errormessage;
                }

                // A DataFine earlier than DataInizio still passes this check.
                if (DataFine == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataFine)) error = errormessage;
                }



                return error;
            }
        }

        #endregion

    }
}
