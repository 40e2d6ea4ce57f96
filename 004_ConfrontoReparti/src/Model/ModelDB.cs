/*
 * Defines the bindable models the comparison screen shows in its pickers and the plain row type
 * the report prints. Each property setter stores its value and then calls OnPropertyChanged from
 * ZENRELORModel with the property's name, so bindings refresh. Reparti, Canali and Gruppimerce
 * also implement IDataErrorInfo, whose indexer rechecks the required fields and sets IsValid.
 * ObservableSottorepartiList holds the sub-department checklist and renders the ticked entries as
 * text, and StampaDettaglio carries one month of five yearly values with their percentages.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Text;

namespace ConfrontoReparti.Model
{
    /// <summary>
    /// Hotel structure offered in the structure picker; the provider loads these, and the view
    /// model may append a "TUTTE" entry with Id 0.
    /// </summary>
    public class Strutturericettive : ZENRELORModel
    {
        #region Properties

        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        string tipoesercizio;
        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set { tipoesercizio = value; OnPropertyChanged("TipoEsercizio"); }
        }

        string categoria;
        public string Categoria
        {
            get { return categoria; }
            set { categoria = value; OnPropertyChanged("Categoria"); }
        }

        /// <summary>
        /// Nullable, yet the view model's StrutturaFiltro setter reads it with .Value, so a
        /// structure chosen there must carry a value.
        /// </summary>
        short? idazienda;
        public short? IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }

        int? idattivita;
        public int? IdAttivita
        {
            get { return idattivita; }
            set { idattivita = value; OnPropertyChanged("IdAttivita"); }
        }

        string comunesede;
        public string ComuneSede
        {
            get { return comunesede; }
            set { comunesede = value; OnPropertyChanged("ComuneSede"); }
        }

        int codiceazienda;
        public int CodiceAzienda
        {
            get { return codiceazienda; }
            set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); }
        }

        int codiceattivita;
        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set { codiceattivita = value; OnPropertyChanged("CodiceAttivita"); }
        }

        string provinciasede;
        public string ProvinciaSede
        {
            get { return provinciasede; }
            set { provinciasede = value; OnPropertyChanged("ProvinciaSede"); }
        }

        string codiceinvioistat;
        public string CodiceInvioIstat
        {
            get { return codiceinvioistat; }
            set { codiceinvioistat = value; OnPropertyChanged("CodiceInvioIstat"); }
        }

        #endregion Properties
    }

    /// <summary>
    /// Department used as the report filter: GetValore reads Id for the sentinels 99990 and 99991,
    /// TipoProduzione 1 for meals, ColonnaPayTV to pick the service query, and Deposito and
    /// Sezionale to narrow it.
    /// </summary>
    public class Reparti : ZENRELORModel, IDataErrorInfo
    {
        #region Properties

        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        byte tipoproduzione;
        [CifreIntere(1)]
        public byte TipoProduzione
        {
            get { return tipoproduzione; }
            set { tipoproduzione = value; OnPropertyChanged("TipoProduzione"); }
        }

        /// <summary>
        /// When null, GetValore matches services whose deposit equals this department's Id instead.
        /// </summary>
        int? deposito;
        public int? Deposito
        {
            get { return deposito; }
            set { deposito = value; OnPropertyChanged("Deposito"); }
        }

        int? sottoconto;
        public int? Sottoconto
        {
            get { return sottoconto; }
            set { sottoconto = value; OnPropertyChanged("Sottoconto"); }
        }

        /// <summary>
        /// The values 0, 1, 2 and 3 each select a different service query in GetValore; null or any
        /// other value selects none.
        /// </summary>
        byte? colonnapaytv;
        [CifreIntere(2)]
        public byte? ColonnaPayTV
        {
            get { return colonnapaytv; }
            set { colonnapaytv = value; OnPropertyChanged("ColonnaPayTV"); }
        }

        /// <summary>
        /// Null lets services of every section through in GetValore.
        /// </summary>
        byte? sezionale;
        [CifreIntere(1)]
        public byte? Sezionale
        {
            get { return sezionale; }
            set { sezionale = value; OnPropertyChanged("Sezionale"); }
        }

        int? idparent;
        public int? IdParent
        {
            get { return idparent; }
            set { idparent = value; OnPropertyChanged("IdParent"); }
        }

        #endregion Properties

        #region Commented

        /// <summary>
        /// Always null: no object-level error is reported, only per-column ones.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Resets IsValid and rechecks every rule on each call, whatever the column, so IsValid
        /// describes the whole object while only the requested column's message is returned; for
        /// example, with an empty Descrizione and TipoProduzione 3, this["TipoProduzione"] returns
        /// null yet IsValid is false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string msgErr = "Campo obbligatorio";
                string errorRetVal = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        errorRetVal = msgErr;
                }
                // Zero counts as missing, the same value the provider filters out when loading
                // departments.
                if (TipoProduzione == 0)
                {
                    IsValid = false;
                    if (columnName == "TipoProduzione")
                        errorRetVal = msgErr;
                }

                return errorRetVal;
            }
        }

        #endregion Commented
    }

    /// <summary>
    /// Sales channel; the view model offers these as sub-department choices for departments other
    /// than meals.
    /// </summary>
    public class Canali : ZENRELORModel, IDataErrorInfo
    {
        #region Properties

        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        string tipo;
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        #endregion Properties

        #region Commented

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string msgErr = "Campo obbligatorio";
                string errorRetVal = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        errorRetVal = msgErr;
                }
                // Tipo is required too, and an empty string counts as missing.
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo")
                        errorRetVal = msgErr;
                }

                return errorRetVal;
            }
        }

        #endregion Commented
    }

    /// <summary>
    /// One checkbox entry in the sub-department list; Id holds an arrangement Id or a channel Id,
    /// depending on the department type.
    /// </summary>
    public class Sottoreparti : ZENRELORModel
    {
        #region Properties

        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        bool isselected;
        public bool IsSelected
        {
            get { return isselected; }
            set { isselected = value; OnPropertyChanged("IsSelected"); }
        }

        #endregion Properties
    }

    public class ObservableSottorepartiList : ObservableCollection<Sottoreparti>
    {
        public ObservableSottorepartiList()
        {
        }

        /// <summary>
        /// Joins the Descrizione of ticked items with commas and trims the trailing one: with A and
        /// C ticked out of A, B, C it gives "A,C", and with none ticked an empty string; TrimEnd
        /// also drops any commas ending the last description itself.
        /// </summary>
        public override string ToString()
        {
            StringBuilder sb = new StringBuilder();
            foreach (Sottoreparti item in this.Items)
            {
                if (item.IsSelected)
                {
                    sb.Append(item.Descrizione);
                    sb.Append(',');
                }
            }
            return sb.ToString().TrimEnd(',');
        }
    }

    public class Arrangiamenti : ZENRELORModel
    {
        #region Properties

        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        string codice;
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        #endregion Properties
    }

    /// <summary>
    /// Goods category; the "TUTTI" entry with Id 0 means no category filter in GetValore.
    /// </summary>
    public class Gruppimerce : ZENRELORModel, IDataErrorInfo
    {
        #region Properties

        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        int? idparent;
        public int? IdParent
        {
            get { return idparent; }
            set { idparent = value; OnPropertyChanged("IdParent"); }
        }

        int? sottocontovendite;
        public int? SottocontoVendite
        {
            get { return sottocontovendite; }
            set { sottocontovendite = value; OnPropertyChanged("SottocontoVendite"); }
        }

        int? sottocontoacquisti;
        public int? SottocontoAcquisti
        {
            get { return sottocontoacquisti; }
            set { sottocontoacquisti = value; OnPropertyChanged("SottocontoAcquisti"); }
        }

        string sigla;
        [LunghezzaMax(5)]
        public string Sigla
        {
            get { return sigla; }
            set { sigla = value; OnPropertyChanged("Sigla"); }
        }

        /// <summary>
        /// When true or false, the queries keep only articles whose goods group has the same SwFood
        /// value.
        /// </summary>
        bool? swfood;
        public bool? swFood
        {
            get { return swfood; }
            set { swfood = value; OnPropertyChanged("swFood"); }
        }

        bool? swescludipuntiaddebito;
        public bool? swEscludiPuntiAddebito
        {
            get { return swescludipuntiaddebito; }
            set { swescludipuntiaddebito = value; OnPropertyChanged("swEscludiPuntiAddebito"); }
        }

        string colore;
        [LunghezzaMax(20)]
        public string Colore
        {
            get { return colore; }
            set { colore = value; OnPropertyChanged("Colore"); }
        }

        string immagine;
        [LunghezzaMax(999)]
        public string Immagine
        {
            get { return immagine; }
            set { immagine = value; OnPropertyChanged("Immagine"); }
        }
        #endregion Properties

        #region Commented

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Only Descrizione is required; IsValid is reset and rechecked on every call.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string msgErr = "Campo obbligatorio";
                string errorRetVal = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        errorRetVal = msgErr;
                }

                return errorRetVal;
            }
        }

        #endregion Commented
    }

    /// <summary>
    /// One report row per month: Valore1 to Valore5 hold the totals for the chosen year and the
    /// four before it, Percentuale1 is 100 or 0, Percentuale2 to 4 give Valore1 as a percentage of
    /// that older year, and the oldest year has no percentage.
    /// </summary>
    public class StampaDettaglio
    {
        /// <summary>
        /// Month number 1 to 12, the value the date filters compare with.
        /// </summary>
        public int Mese { get; set; }
        public string DescrizioneMese { get; set; }

        public decimal? Valore1 { get; set; }
        public decimal? Percentuale1 { get; set; }

        public decimal? Valore2 { get; set; }
        public decimal? Percentuale2 { get; set; }

        public decimal? Valore3 { get; set; }
        public decimal? Percentuale3 { get; set; }

        public decimal? Valore4 { get; set; }
        public decimal? Percentuale4 { get; set; }

        public decimal? Valore5 { get; set; }
    }
}
