/*
 * Bindable row placing one IdVoce at a Progressivo position under IdSelezione, with its Codice,
 * Descrizione and a nullable swStandard flag.
 */
using Libreria;
using System.ComponentModel;

namespace Contratti.Model
{
    public class Vocipagaselezionivoci : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idselezione;
        private short progressivo;
        private int idvoce;
        private int codice;
        private string descrizione;
        private bool? swstandard;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdSelezione { get { return idselezione; } set { idselezione = value; OnPropertyChanged("IdSelezione"); } }
        /// <summary>
        /// A short, so Progressivo is capped at 32767.
        /// </summary>
        public short Progressivo { get { return progressivo; } set { progressivo = value; OnPropertyChanged("Progressivo"); } }
        public int IdVoce { get { return idvoce; } set { idvoce = value; OnPropertyChanged("IdVoce"); } }
        public int Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public bool? swStandard { get { return swstandard; } set { swstandard = value; OnPropertyChanged("swStandard"); } }

        public string Error => null;
        /// <summary>
        /// Resets IsValid to true, then checks IdSelezione, Progressivo and IdVoce for 0 in turn;
        /// any zero makes IsValid false, but only the asked column gets "Campo obbligatorio".
        /// Codice and Descrizione are never checked, so a row with Codice 0 and no Descrizione
        /// passes. For example, with IdVoce 0 and Progressivo 3, a query for "Progressivo" returns
        /// null yet leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string errore = null;

                if (IdSelezione == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSelezione")
                        errore = messaggio;
                }
                if (Progressivo == 0)
                {
                    IsValid = false;
                    if (columnName == "Progressivo")
                        errore = messaggio;
                }
                if (IdVoce == 0)
                {
                    IsValid = false;
                    if (columnName == "IdVoce")
                        errore = messaggio;
                }
                return errore;
            }
        }
    }
}
