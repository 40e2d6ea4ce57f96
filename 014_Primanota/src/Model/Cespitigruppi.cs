/*
 * Models one node of a group tree with a nullable IdParent, a nullable IdVoce, a one-character
 * Tipo, a code and a description. Setters notify by property name. Validation requires only Tipo,
 * so a node with empty Codice and Descrizione can still leave IsValid true.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Primanota.Model
{
    public class Cespitigruppi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int? idparent;
        private string tipo;
        private string codice;
        private int? idvoce;
        private string descrizione;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// Nothing here prevents a node from naming itself or a descendant as bridator parent.
        /// </summary>
        public int? IdParent { get { return idparent; } set { idparent = value; OnPropertyChanged("IdParent"); } }
        /// <summary>
        /// Declared as a single character; the indexer checks only that it is not null or empty.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }
        [LunghezzaMax(10)]
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        /// <summary>
        /// Nullable, so a group can have no IdVoce; nothing here checks it.
        /// </summary>
        public int? IdVoce { get { return idvoce; } set { idvoce = value; OnPropertyChanged("IdVoce"); } }
        [LunghezzaMax(500)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // With a single check, IsValid depends only on Tipo, whatever column is asked for.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string msg = null;
                if (String.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") { msg = errore; }
                }
                // Any columnName other than "Tipo" always returns null.
                return msg;
            }
        }
    }
}
