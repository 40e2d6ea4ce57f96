/*
 * Holds one document row that points to its parent record through IdRaccordoHotel, using the same
 * bindable pattern: each setter stores its field and calls OnPropertyChanged. The indexer requires
 * a nonzero IdRaccordoHotel and a non-empty CodiceDocumento. It recomputes IsValid from both on
 * every lookup and returns a message only for the column named.
 */
using Libreria;
using System;

namespace AcquisizioneFrontOffice.Model
{
    public class Raccordihoteldocumenti : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        int id;
        int idraccordohotel;
        /// <summary>
        /// Non-nullable but not initialised, so it is null until set. The indexer counts null and
        /// "" as missing.
        /// </summary>
        string codicedocumento;
        int? idcausalecontabile;
        string? causalecontabile;
        string? tsdescrizionecausale;
        int? tssezionaliva;
        long? sottocontoiva;
        string? causale;
        string? descrizionedocumento;
        string? descrizionecausale;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }
        /// <summary>
        /// Required field. A row whose IdRaccordoHotel is still 0 fails validation, so the parent's
        /// id must be assigned before the row counts as valid.
        /// </summary>
        public int IdRaccordoHotel
        {
            get { return idraccordohotel; }
            set { idraccordohotel = value; OnPropertyChanged(nameof(IdRaccordoHotel)); }
        }
        [LunghezzaMax(10)]
        public string CodiceDocumento
        {
            get { return codicedocumento; }
            set { codicedocumento = value; OnPropertyChanged(nameof(CodiceDocumento)); }
        }
        /// <summary>
        /// The id, code and description of the causale are separate fields. Nothing in this class
        /// keeps them in step.
        /// </summary>
        public int? IdCausaleContabile
        {
            get { return idcausalecontabile; }
            set { idcausalecontabile = value; OnPropertyChanged(nameof(IdCausaleContabile)); }
        }
        [LunghezzaMax(10)]
        public string? CausaleContabile
        {
            get { return causalecontabile; }
            set { causalecontabile = value; OnPropertyChanged(nameof(CausaleContabile)); }
        }
        [LunghezzaMax(15)]
        public string? TSDescrizioneCausale
        {
            get { return tsdescrizionecausale; }
            set { tsdescrizionecausale = value; OnPropertyChanged(nameof(TSDescrizioneCausale)); }
        }
        [CifreIntere(2)]
        public int? TSSezionaleIVA
        {
            get { return tssezionaliva; }
            set { tssezionaliva = value; OnPropertyChanged(nameof(TSSezionaleIVA)); }
        }
        [CifreIntere(10)]
        public long? SottocontoIVA
        {
            get { return sottocontoiva; }
            set { sottocontoiva = value; OnPropertyChanged(nameof(SottocontoIVA)); }
        }
        /// <summary>
        /// Always null; only the indexer reports errors.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// IsValid is reset and both checks always run. Example: IdRaccordoHotel 7 and
        /// CodiceDocumento "", asked for "IdRaccordoHotel". The call returns null, but IsValid is
        /// false because of CodiceDocumento.
        /// </summary>
        public string this[string columnName]
        {
            get {
                IsValid = true;
                const string errorMessage = "Campo obbligatorio";
                string? result = null;
                if (IdRaccordoHotel == 0)
                {
                    IsValid = false;
                    if (columnName == "IdRaccordoHotel") result = errorMessage;
                }
                if (String.IsNullOrEmpty(CodiceDocumento))
                {
                    IsValid = false;
                    if (columnName == "CodiceDocumento") result = errorMessage;
                }
                return result;
            }
        }
        /// <summary>
        /// These description fields carry no attribute and no check. Any value, including null, is
        /// accepted.
        /// </summary>
        public string? Causale {
            get { return causale; }
            set { causale = value; OnPropertyChanged(nameof(Causale)); }
        }
        public string? DescrizioneDocumento
        {
            get { return descrizionedocumento; }
            set { descrizionedocumento = value; OnPropertyChanged(nameof(DescrizioneDocumento)); }
        }
        public string? DescrizioneCausale
        {
            get { return descrizionecausale; }
            set { descrizionecausale = value; OnPropertyChanged(nameof(DescrizioneCausale)); }
        }
    }
}
