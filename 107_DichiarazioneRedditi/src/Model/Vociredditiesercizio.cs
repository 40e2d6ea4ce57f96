/*
 * Holds a return line's settings for one financial year: the line key, the Esercizio value, the
 * form section and the row positions of the amount and the tax. Setters store the field and raise
 * OnPropertyChanged with a literal property name. The IDataErrorInfo indexer requires four fields,
 * and on each call it sets the inherited IsValid from all of them.
 */
using Libreria;
using System.ComponentModel;

namespace DichiarazioneRedditi.Model
{
    public class Vociredditiesercizio : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idvocereddito;
        private int esercizio;
        private string quadro;
        private int posizionerigoimporto;
        private int? posizionerigoimposta;

        // Identificativo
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

        // Foreign key

        public int IdVoceReddito
        {
            get
            {
                return idvocereddito;
            }
            set
            {
                idvocereddito = value;
                OnPropertyChanged("IdVoceReddito");
            }
        }

        /// <summary>
        /// The setter does not check the attribute's limit. Only 0 is rejected, and only by the
        /// indexer.
        /// </summary>
        [CifreIntere(4)]
        public int Esercizio
        {
            get
            {
                return esercizio;
            }
            set
            {
                esercizio = value;
                OnPropertyChanged("Esercizio");
            }
        }

        [LunghezzaMax(20)]
        public string Quadro
        {
            get
            {
                return quadro;
            }
            set
            {
                quadro = value;
                OnPropertyChanged("Quadro");
            }
        }

        [CifreIntere(4)]
        public int PosizioneRigoImporto
        {
            get { return posizionerigoimporto; }
            set
            {
                posizionerigoimporto = value;
                OnPropertyChanged("PosizioneRigoImporto");
            }
        }

        [CifreIntere(4)]
        public int? PosizioneRigoImposta
        {
            get { return posizionerigoimposta; }
            set
            {
                posizionerigoimposta = value;
                OnPropertyChanged("PosizioneRigoImposta");
            }
        }
        // Validazione
        public string Error
        {
            // Always null, so binding gets no object-level error.
            get { return null; }
        }

        /// <summary>
        /// Checks IdVoceReddito, Esercizio and PosizioneRigoImporto against 0, and Quadro against
        /// null or empty. It returns "Campo obbligatorio" only when the asked column is one that
        /// failed. Example: a new instance with only Quadro "RF" set returns null when asked for
        /// "Quadro", yet IsValid ends false because the three int fields are still 0.
        /// PosizioneRigoImposta is not checked.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset before the checks, so IsValid tracks only the latest call.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string strRit = null;

                if (IdVoceReddito==0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdVoceReddito))
                    {
                        strRit = messaggio;
                    }
                }

                if (Esercizio==0)
                {
                    IsValid = false;
                    if (columnName == nameof(Esercizio))
                    {
                        strRit = messaggio;
                    }
                }

                if (string.IsNullOrEmpty(Quadro))
                {
                    IsValid = false;
                    if (columnName == nameof(Quadro))
                    {
                        strRit = messaggio;
                    }
                }

                if (PosizioneRigoImporto==0)
                {
                    IsValid = false;
                    if (columnName == nameof(PosizioneRigoImporto))
                    {
                        strRit = messaggio;
                    }
                }
                return strRit;
            }
        }
    }
}
