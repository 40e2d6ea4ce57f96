/*
 * Holds a link row pairing IdPrenotazioniConti with IdReparto. Its IDataErrorInfo indexer treats
 * either id at 0 as missing, sets the inherited IsValid from both checks together and returns a
 * message only for the column asked about.
 */
using Libreria;
using System.ComponentModel;


namespace Conto.Model
{
    public class Prenotazionicontireparti : ZENRELORModel, IDataErrorInfo
    {
        public Prenotazionicontireparti() : base()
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

        /// <summary>
        /// Adding this row to a Prenotazioniconti.ListaReparti does not set IdPrenotazioniConti; it
        /// stays 0, and so invalid, until assigned.
        /// </summary>
        int idprenotazioniconti;
        public int IdPrenotazioniConti
        {
            get { return idprenotazioniconti; }
            set
            {
                idprenotazioniconti = value;
                OnPropertyChanged("IdPrenotazioniConti");
            }
        }

        int idreparto;
        public int IdReparto
        {
            get { return idreparto; }
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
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
                // Example: with IdPrenotazioniConti = 3 and IdReparto = 0,
                // this["IdPrenotazioniConti"] returns null while IsValid ends false.
                IsValid = true;
                string msgCampoObbligatorio = "Campo obbligatorio";
                string msgReturn = null;

                if (IdPrenotazioniConti == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioniConti")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                if (IdReparto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdReparto")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                return msgReturn;
            }
        }
    }
}
