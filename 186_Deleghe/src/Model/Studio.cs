/*
 * Describes the firm: its person record (IdAnagrafica and the Anagrafica object), tax code, name
 * and IBAN. It also holds an optional LUL authorisation number, date and office, plus the nullable
 * flag swStampaStudioLul. Every property is backed by a private field, and its setter calls
 * OnPropertyChanged with the property's exact name, so renaming a property means renaming that
 * string too. No validation is done here, so any value, including null or empty strings, is stored
 * as given.
 */
using System;
using Libreria;

namespace Deleghe.Model
{
    /// <summary>
    /// Firm details with bridator own tax code, bank account and payroll-book authorisation data.
    /// </summary>
    public class Studio : ZENRELORModel
    {
        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        int idanagrafica;
        public int IdAnagrafica { get { return idanagrafica; } set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); } }
        string codicefiscale;
        public string CodiceFiscale { get { return codicefiscale; } set { codicefiscale = value; OnPropertyChanged("CodiceFiscale"); } }
        string ragionprinevane;
        public string RagionprineVane { get { return ragionprinevane; } set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); } }
        string iban;
        public string Iban { get { return iban; } set { iban = value; OnPropertyChanged("Iban"); } }
        string numeroautorizzazionelul;
        public string NumeroAutorizzazioneLul { get { return numeroautorizzazionelul; } set { numeroautorizzazionelul = value; OnPropertyChanged("NumeroAutorizzazioneLul"); } }
        DateTime? dataautorizzazionelul;
        public DateTime? DataAutorizzazioneLul { get { return dataautorizzazionelul; } set { dataautorizzazionelul = value; OnPropertyChanged("DataAutorizzazioneLul"); } }
        /// <summary>
        /// Nullable, unlike the other numeric ids, so "no office" is null rather than 0.
        /// </summary>
        int? sedeautorizzazionelul;
        public int? SedeAutorizzazioneLul { get { return sedeautorizzazionelul; } set { sedeautorizzazionelul = value; OnPropertyChanged("SedeAutorizzazioneLul"); } }
        bool? swstampastudiolul;
        /// <summary>
        /// Three states: null means not set, which is distinct from false.
        /// </summary>
        public bool? swStampaStudioLul { get { return swstampastudiolul; } set { swstampastudiolul = value; OnPropertyChanged("swStampaStudioLul");} }
        /// <summary>
        /// Held alongside IdAnagrafica. Setting one does not update the other, so callers must keep
        /// them consistent.
        /// </summary>
        GestioneAnagrafica.Model.Anagrafica anagrafica;
        public GestioneAnagrafica.Model.Anagrafica Anagrafica { get { return anagrafica; } set { anagrafica = value; OnPropertyChanged("Anagrafica"); } }

    }
}
