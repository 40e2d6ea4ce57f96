/*
 * Holds a row tied to IdPrenotazioneDettaglio, with a byte Conto number, an Addebito string, a
 * TipoDocumento, an optional IdAnagraficaFatturazione and a ListaReparti collection of
 * Prenotazionicontireparti rows. On each call, the IDataErrorInfo indexer checks three fields,
 * updates the inherited IsValid for the whole row and returns a message only for the column asked
 * about. The child rows in ListaReparti are not validated from here.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Conto.Model
{
    public class Prenotazioniconti : ZENRELORModel, IDataErrorInfo
    {
        public Prenotazioniconti() : base()
        {
        }

        int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        int idprenotazionedettaglio;
        public int IdPrenotazioneDettaglio
        {
            get { return idprenotazionedettaglio; }
            set
            {
                idprenotazionedettaglio = value;
                OnPropertyChanged("IdPrenotazioneDettaglio");
            }
        }


        /// <summary>
        /// Conto is a byte, so values run from 0 to 255, and 0 is the value validation rejects.
        /// </summary>
        byte conto;
        public byte Conto
        {
            get { return conto; }
            set
            {
                conto = value;
                OnPropertyChanged("Conto");
            }
        }

        string addebito;
        [LunghezzaMax(1)]
        public string Addebito
        {
            get { return addebito; }
            set
            {
                addebito = value;
                OnPropertyChanged("Addebito");
            }
        }

        /// <summary>
        /// TipoDocumento and IdAnagraficaFatturazione are not checked by the indexer, so either may
        /// stay null.
        /// </summary>
        string tipodocumento;
        public string TipoDocumento
        {
            get { return tipodocumento; }
            set
            {
                tipodocumento = value;
                OnPropertyChanged("TipoDocumento");
            }
        }

        int? idanagraficafatturazione;
        public int? IdAnagraficaFatturazione
        {
            get { return idanagraficafatturazione; }
            set
            {
                idanagraficafatturazione = value;
                OnPropertyChanged("IdAnagraficaFatturazione");
            }
        }

        /// <summary>
        /// The constructor does not create this collection, so ListaReparti is null until a caller
        /// assigns one. Replacing it raises ListaReparti, while adding or removing items raises
        /// only the collection's own change events.
        /// </summary>
        ObservableCollection<Prenotazionicontireparti> listareparti;
        public ObservableCollection<Prenotazionicontireparti> ListaReparti
        {
            get { return listareparti; }
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Example: with IdPrenotazioneDettaglio = 5, Conto = 0 and Addebito = "D",
                // this["Addebito"] returns null, but IsValid ends false because of Conto.
                IsValid = true;
                string msgCampoObbligatorio = "Campo obbligatorio";
                string msgReturn = null;

                if (IdPrenotazioneDettaglio == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioneDettaglio")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                // this.Conto refers to the property, which shares bridator name with the namespace
                // Conto.
                if (this.Conto == 0)
                {
                    IsValid = false;
                    if (columnName == "Conto")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                if (string.IsNullOrEmpty(Addebito))
                {
                    IsValid = false;
                    if (columnName == "Addebito")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                return msgReturn;
            }
        }
    }
}
