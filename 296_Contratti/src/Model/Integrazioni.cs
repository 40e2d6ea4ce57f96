/*
 * Bindable header with Descrizione, IdContratto and a one-character Tipo. Its constructor sets a
 * default Tipo, and IDataErrorInfo reports Descrizione as required.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Contratti.Model
{
    /// <summary>
    /// Sick-pay top-up header for a contract. Bridator profiles are held in Integrazioniprofili through
    /// IdIntegrazioni.
    /// </summary>
    public class Integrazioni : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string descrizione;
        private int idcontratto;
        private string tipo;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        [LunghezzaMax(30)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public int IdContratto { get { return idcontratto; } set { idcontratto = value; OnPropertyChanged("IdContratto"); } }
        [LunghezzaMax(1)]
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }

        /// <summary>
        /// Assigns through the property, so OnPropertyChanged fires for "Tipo" during construction;
        /// an object initializer can still overwrite the "L" afterwards.
        /// </summary>
        public Integrazioni()
        {
            Tipo = "L";
        }


        public string Error => null;
        /// <summary>
        /// Resets IsValid to true on each call and clears it when Descrizione is null or empty. Any
        /// column query therefore refreshes the whole-object flag, while only "Descrizione" gets
        /// the message.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string errore = null;

                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        errore = messaggio;
                }
                return errore;
            }
        }
    }
}
