/*
 * Declares the plain data shapes the card printer reads: companies, their activities, presence
 * codes and employees. Aziende and AziendeAttivita expose bare auto-properties that raise no
 * change notification, while Presenzecodici routes every set through OnPropertyChanged so bound
 * views refresh.
 */
using Microsoft.EntityFrameworkCore;
using System.Windows;
using Libreria;
using GPStampaCartellino.DataAccess;
using System.Linq.Expressions;

namespace GPStampaCartellino.Model
{
    #region Aziende
    public class Aziende : ZENRELORModel
    {
        #region Variabili
        public int Id { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        #endregion
    }
    #endregion

    #region AziendeAttivita
    public class AziendeAttivita
    {
        public int Id { get; set; }
        /// <summary>
        /// Stored as a byte, so an activity code ranges from 0 to 255.
        /// </summary>
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
    }
    #endregion

    #region Presenze codici

    public class Presenzecodici : ZENRELORModel
    {
        int id;
        string codice;
        string descrizione;
        bool swinputore;
        bool? swstampalibrounico;

        /// <summary>
        /// LunghezzaMax caps the code at 4 characters and the description below at 30.
        /// </summary>
        [LunghezzaMax(4)]
        public string Codice { get => codice; set { codice = value; OnPropertyChanged(nameof(Codice)); } }
        [LunghezzaMax(30)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }

        public bool swInputOre { get => swinputore; set { swinputore = value; OnPropertyChanged(nameof(swInputOre)); } }
        /// <summary>
        /// Nullable, so this flag has three states: set, cleared, or not specified.
        /// </summary>
        public bool? swStampaLibroUnico { get => swstampalibrounico; set { swstampalibrounico = value; OnPropertyChanged(nameof(swStampaLibroUnico)); } }
    }
    #endregion

    #region Dipendenti
    public class Dipendenti
    {
        /// <summary>
        /// Holds only identifiers and a name with no change notification, so edits to an instance
        /// are not pushed to bound views.
        /// </summary>
        public int IdRapportoLavoro { get; set; }
        public int ProgressivoAssunzione { get; set; }
        public string RagionprineVane { get; set; }
    }
    #endregion
}
