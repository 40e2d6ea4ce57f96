using System.ComponentModel;
using Libreria;

namespace TipiMaggiorazione.Model
{
    /// <summary>
    /// Modello Tipi Maggiorazione
    /// </summary>
    public class TipiMaggiorazione : ZENRELORModel, IDataErrorInfo
    {
        #region ATTRIBUTI
        private int id;
        private string descrizione;
        private string tipo;
      
        #endregion

        //proprietà di default (GET-SET gestito con nuovo tipo STRING  e INT)

        #region PROPRIETA
        //per abilitare il binding con entità bindabili del UI
        //la prop dev prop ambivalente
        //campi di default istanziati UI
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        //proprietà descrizione
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        //proprietà tipo
        [LunghezzaMax(1)]
        public string Tipo
        {
            get
            {
                return tipo;
            }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
       
        #endregion
        #region COSTRUTTORI
        public TipiMaggiorazione()
        {
            // A new entry starts as type "M" with the same prefix ModificaTipo writes. Both
            // required fields are filled, so it passes validation straight away and Aggiorna is
            // enabled.
            Tipo = "M";
            Descrizione = "MAGGIORAZIONE ";

        }
        #endregion
        #region IDATAERRORINFO
        //sostituisce funzionalità OnException
        public string Error
        {
            // Always null, so there is no item-level message, only per-field ones.
            get { return null; }
        }
        //file di controllo campi modificati
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and then recomputed on every call, checking both fields
                // whichever column is asked. The message goes only to the asked column.
                IsValid = true;
                //imposto il messaggio di default
                string msgerrore = "Campo obbligatorio";
                string result = null;

                // Only null or "" fail this check. A description of just " " counts as filled.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    //se il campo della proprietà modificato corrisponde al texbox riempito con lo stesso nome imposta il messaggio
                    if (columnName == "Descrizione") result = msgerrore;
                }
               
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") result = msgerrore;
                }
              

                return result;
            }
        }
        #endregion


    }
}
