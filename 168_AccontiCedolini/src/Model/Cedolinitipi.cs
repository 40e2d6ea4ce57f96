/*
 * Describes a type record with a description, three month numbers, two optional switches and a
 * Tipo code. Setters call OnPropertyChanged, and an IDataErrorInfo indexer requires Descrizione,
 * MeseCompetenza and Tipo.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace AccontiCedolini.Model
{
    public class Cedolinitipi : ZENRELORModel, IDataErrorInfo
    {
        int id;
        string descrizione;
        int mesecompetenza;
        int mesefiscale;
        int mesecertificazione;
        /// <summary>
        /// Nullable switches keep null, true and false distinct, and the indexer does not require
        /// either of them.
        /// </summary>
        bool? swaddizionali;
        bool? swratei;
        string tipo;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        [LunghezzaMax(30)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public int MeseCompetenza { get { return mesecompetenza; } set { mesecompetenza = value; OnPropertyChanged("MeseCompetenza"); } }
        public int MeseFiscale { get { return mesefiscale; } set { mesefiscale = value; OnPropertyChanged("MeseFiscale"); } }
        public int MeseCertificazione { get { return mesecertificazione; } set { mesecertificazione = value; OnPropertyChanged("MeseCertificazione"); } }
        public bool? swAddizionali { get { return swaddizionali; } set { swaddizionali = value; OnPropertyChanged("swAddizionali"); } }
        public bool? swRatei { get { return swratei; } set { swratei = value; OnPropertyChanged("swRatei"); } }
        [LunghezzaMax(1)]
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // All three checks run on every call, so IsValid covers the whole record while
                // only the queried column gets the message. Error always returns null, so there is
                // no record-level text.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string retVal = null;
                // IsNullOrEmpty lets a value made only of spaces through, so " " passes as a
                // description.
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") retVal = msg;
                }
                // Only 0 fails here. MeseFiscale and MeseCertificazione are not checked, and no
                // range is enforced, so 13 or -1 passes.
                if (MeseCompetenza == 0)
                {
                    IsValid = false;
                    if (columnName == "MeseCompetenza") retVal = msg;
                }
                if (String.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") retVal = msg;
                }
                return retVal;
            }
        }
    }
}
