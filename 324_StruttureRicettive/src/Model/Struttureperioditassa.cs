using Libreria;
using System.ComponentModel;

#nullable disable
namespace StruttureRicettive.Model
{
    /// <summary>
    /// Seasonal tax period: from the day and month given, the stated percentage applies. Any field
    /// left at 0 makes the record invalid.
    /// </summary>
    public class Struttureperioditassa : ZENRELORModel, IDataErrorInfo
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

        private int giornoinizio;
        /// <summary>
        /// Two digits hold 1 to 99; nothing here checks that the day actually exists in the month,
        /// for example 31 in month 2.
        /// </summary>
        [CifreIntere(2)]
        public int GiornoInizio
        {
            get => giornoinizio;
            set { giornoinizio = value; OnPropertyChanged(nameof(GiornoInizio)); }
        }

        private int meseinizio;
        [CifreIntere(2)]
        public int MeseInizio
        {
            get => meseinizio;
            set { meseinizio = value; OnPropertyChanged(nameof(MeseInizio)); }
        }

        private int percentualeapplicata;
        /// <summary>
        /// Three digits allow up to 999; zero is rejected below, so a period with a 0% rate cannot
        /// be saved through this check.
        /// </summary>
        [CifreIntere(3)]
        public int PercentualeApplicata
        {
            get => percentualeapplicata;
            set { percentualeapplicata = value; OnPropertyChanged(nameof(PercentualeApplicata)); }
        }


        #region ERRORS
        //Questa classe implementa la classe IDataErrorInfo. Per ogni dato inserito viene effettuato il controllo 
        //definito qui di sotto
        //La proprietà Error è quella che di solito va a leggere (in automatico) lo strato invocante (in questo caso la maschera)
        //per vedere se ci sono errori segnalati e comportarsi di conseguenza
        public string Error => null;
        /// <summary>
        /// Each zero test clears IsValid whatever column is queried, so one missing field flags the
        /// whole record, while the message is returned only for the matching column.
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

                // 0 is the int default, so a record not yet tied to a facility counts as missing.
                if (IdStrutturaRicettiva == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdStrutturaRicettiva)) error = errormessage;
                }

                if (GiornoInizio == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(GiornoInizio)) error = errormessage;
                }

                if (MeseInizio == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(MeseInizio)) error = errormessage;
                }

                if (PercentualeApplicata == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(PercentualeApplicata)) error = errormessage;
                }



                return error;
            }
        }

        #endregion

    }
}
