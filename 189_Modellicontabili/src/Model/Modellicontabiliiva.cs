/*
 * Models one VAT code row of a template with change-notified properties. Validation requires a
 * non-zero IdModellicontabili and a non-empty CodiceIva, while Descrizione is not checked. The
 * provider's GetModelloIva returns these rows sorted by CodiceIva.
 */
using Libreria;
using System.ComponentModel;

namespace Modellicontabili.Model
{
    public class Modellicontabiliiva : ZENRELORModel, IDataErrorInfo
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

        private int idmodellicontabili;
        public int IdModellicontabili
        {
            get => idmodellicontabili;
            set
            {
                idmodellicontabili = value;
                OnPropertyChanged("IdModellicontabili");
            }
        }

        private string codiceiva;
        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get => codiceiva;
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        private string descrizione;
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        //Gestione errori dei dati
        public string Error => null;
        /// <summary>
        /// Both checks run on every lookup, so IsValid covers the whole row. A row added before its
        /// template is saved has IdModellicontabili 0 and stays invalid until Aggiorna has written
        /// the template's generated Id back and that Id is copied here.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string errore = "Campo obbligatorio";
                string risultato = null;
                if (IdModellicontabili == 0)
                {
                    IsValid = false;
                    if (columnName == "IdModellicontabili") risultato = errore;
                }
                if (string.IsNullOrEmpty(CodiceIva))
                {
                    IsValid = false;
                    if (columnName == "CodiceIva") risultato = errore;
                }

                return risultato;
            }
        }


    }


}
