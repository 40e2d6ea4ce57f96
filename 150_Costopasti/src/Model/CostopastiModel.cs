/*
 * Data shapes for the meal-cost screens. Simple auto-property classes serve as lookup and report
 * rows. Classes based on ZENRELORModel raise OnPropertyChanged from their setters so bound views
 * refresh. PastiErogati carries the per-meal totals that CostopastiProvider.LeggiCoperti fills,
 * and Pastierogati mirrors the columns projected by GetPastiErogati. ListaStampa computes its
 * average sale value on every read, and ObservableDepositiiList renders its selected deposits as a
 * comma-separated string.
 */
using System;
using System.Linq;
using System.Text;
using System.ComponentModel;
using System.Collections.ObjectModel;

namespace Costopasti.Model
{
    /// <summary>
    /// Filled by GetTipologiePasti through CopiaProprieta. It raises no change notifications, so
    /// edits made after binding do not refresh a view.
    /// </summary>
    public class Tipologiapasti
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public decimal? Importo { get; set; }
        public bool? swPastiErogatiImporto { get; set; }
        public bool? swTipologiaHotel { get; set; }
    }

    /// <summary>
    /// Every setter stores the value, then raises OnPropertyChanged with the property's own name as
    /// a string literal, so a rename must update that string too. LeggiCoperti sets only
    /// Descrizione and the three meal totals. These totals are decimal?, unlike the int? counts on
    /// Pastierogati.
    /// </summary>
    public class PastiErogati : Libreria.ZENRELORModel
    {
        private bool selezione;
        public bool Selezione
        {
            get { return selezione; }
            set { selezione = value; OnPropertyChanged("Selezione"); }
        }

        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        private decimal? importo;
        public decimal? Importo
        {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
        }
        private bool? swpastierogatiimporto;
        public bool? swPastiErogatiImporto
        {
            get { return swpastierogatiimporto; }
            set { swpastierogatiimporto = value; OnPropertyChanged("swPastiErogatiImporto"); }
        }
        private bool? swtipologiahotel;
        public bool? swTipologiaHotel
        {
            get { return swtipologiahotel; }
            set { swtipologiahotel = value; OnPropertyChanged("swTipologiaHotel"); }
        }
        private decimal? pasticolazione;
        public decimal? PastiColazione
        {
            get { return pasticolazione; }
            set { pasticolazione = value; OnPropertyChanged("PastiColazione"); }
        }
        private decimal? pastipranzo;
        public decimal? PastiPranzo
        {
            get { return pastipranzo; }
            set { pastipranzo = value; OnPropertyChanged("PastiPranzo"); }
        }
        private decimal? pasticena;
        public decimal? PastiCena
        {
            get { return pasticena; }
            set { pasticena = value; OnPropertyChanged("PastiCena"); }
        }
    }

    /// <summary>
    /// Filled by GetRisorse through CopiaProprieta, one instance per risorse row.
    /// </summary>
    public class ListaRisorse
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }

    public class ListaPrenotazioni
    {
        public int Id { get; set; }
        public int NumeroOspiti { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
    }

    /// <summary>
    /// Mirrors the seven columns that GetPastiErogati projects. The meal counts here are int?, so
    /// they do not match the decimal? totals of PastiErogati.
    /// </summary>
    public class Pastierogati
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public DateTime DataErogazione { get; set; }
        public int IdTipologiaPasti { get; set; }
        public int? PastiColazione { get; set; }
        public int? PastiPranzo { get; set; }
        public int? PastiCena { get; set; }
    }

    public class ListaMovimenti
    {
        public int Id { get; set; }
        public byte Sezionale { get; set; }
        public DateTime DataDocumento { get; set; }
        public int? IdDeposito { get; set; }
        public int? IdDepositoCollegato { get; set; }
        public string TipoRigo { get; set; }
        public int? IdArticolo { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? TotaleImponibile { get; set; }
        public string QuantitaEsistenza { get; set; }
    }

    /// <summary>
    /// Only the quantity and value pairs raise change notifications. The identifying fields are
    /// plain auto-properties, so changing them after binding does not refresh a view.
    /// </summary>
    public class ListaStampa : Libreria.ZENRELORModel, IDataErrorInfo 
    {
        public int? IdArticolo { get; set; }
        public string CodiceArticolo { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public int? IdUnitaMisura { get; set; }
        public string UnitaMisura { get; set; }
        public string GruppoMerceologico { get; set; }

        private decimal? quantitaprecedente;
        public decimal? QuantitaPrecedente
        {
            get { return quantitaprecedente; }
            set { quantitaprecedente = value; OnPropertyChanged("QuantitaPrecedente"); }
        }

        private decimal? valoreprecedente;
        public decimal? ValorePrecedente
        {
            get { return valoreprecedente; }
            set { valoreprecedente = value; OnPropertyChanged("ValorePrecedente"); }
        }

        private decimal? quantitacarichi;
        public decimal? QuantitaCarichi
        {
            get { return quantitacarichi; }
            set { quantitacarichi = value; OnPropertyChanged("QuantitaCarichi"); }
        }

        private decimal? valorecarichi;
        public decimal? ValoreCarichi
        {
            get { return valorecarichi; }
            set { valorecarichi = value; OnPropertyChanged("ValoreCarichi"); }
        }

        private decimal? quantitaresi;
        public decimal? QuantitaResi
        {
            get { return quantitaresi; }
            set { quantitaresi = value; OnPropertyChanged("QuantitaResi"); }
        }

        private decimal? valoreresi;
        public decimal? ValoreResi
        {
            get { return valoreresi; }
            set { valoreresi = value; OnPropertyChanged("ValoreResi"); }
        }

        private decimal? quantitaesistenza;
        public decimal? QuantitaEsistenza
        {
            get { return quantitaesistenza; }
            set { quantitaesistenza = value; OnPropertyChanged("QuantitaEsistenza"); }
        }

        private decimal? valoreesistenza;
        public decimal? ValoreEsistenza
        {
            get { return valoreesistenza; }
            set { valoreesistenza = value; OnPropertyChanged("ValoreEsistenza"); }
        }

        private decimal? quantitavenduto;
        public decimal? QuantitaVenduto
        {
            get { return quantitavenduto; }
            set { quantitavenduto = value; OnPropertyChanged("QuantitaVenduto"); }
        }

        private decimal? valorevenduto;
        public decimal? ValoreVenduto
        {
            get { return valorevenduto; }
            set { valorevenduto = value; OnPropertyChanged("ValoreVenduto"); }
        }

        private decimal? valoremediovenduto;
        public decimal? ValoreMedioVenduto
        {
            // Recomputed on every read. The field is cleared first. Then, when both
            // QuantitaVenduto and ValoreVenduto pass IsNullOrZero, it is set through the setter to
            // ValoreVenduto divided by QuantitaVenduto, passed to Arrotonda with the
            // CifreDecimaliPrezzo digit count. For example, 10 over 4 gives 2.5 before rounding. A
            // value assigned from outside lasts only until the next read.
            get 
            {
                valoremediovenduto = null;
                // Each qualifying read calls GetDgMagazzino and takes CifreDecimaliPrezzo.Value,
                // which throws if that setting is null. QuantitaVenduto is the divisor.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(QuantitaVenduto) && !Libreria.FunzioniNumeriche.IsNullOrZero(ValoreVenduto))
                    ValoreMedioVenduto = Libreria.FunzioniNumeriche.Arrotonda(ValoreVenduto.Value / QuantitaVenduto.Value, (int)LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino().CifreDecimaliPrezzo.Value);
                    
                return valoremediovenduto; 
            }
            set { valoremediovenduto = value; OnPropertyChanged("ValoreMedioVenduto"); }
        }

        #region Interfaccia IDataErrorInfo
        public string Error
        {
            get { return null; }
        }
        //Creazione delle regole per la validazione del controllo
        public string this[string columnName]
        {
            get
            {
                // Every column lookup marks the row valid and returns null, so bound controls
                // never show a validation error for this row.
                IsValid = true;
                string result = null;

                return result;
            }
        }
        #endregion

    }

    public class ListaPasti
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int? PastiErogati { get; set; }
        public decimal? ValoreUnitario { get; set; }
        public decimal? Totale { get; set; }
    }

    public class ListaGruppiMerceologici
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public decimal? Totale { get; set; }
    }

    public class ListaResi
    {
        public string Deposito { get; set; }
        public string Articolo { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public string UnitaMisura { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? ValoreUnitario { get; set; }
        public decimal? Totale { get; set; }
    }

    public class ObservableDepositiiList : ObservableCollection<LibreriaMagazzino.Model.Deposito>
    {
        public ObservableDepositiiList()
            : base()
        {
        }
        /// <summary>
        /// Joins the Descrizione of each selected deposit with commas. For example, selecting A and
        /// C out of A, B and C gives "A,C", and no selection gives an empty string. TrimEnd removes
        /// every trailing comma, including one that ends the last description.
        /// </summary>
        public override string ToString()
        {
            StringBuilder stringa = new StringBuilder();

            foreach (LibreriaMagazzino.Model.Deposito y in Items)
            {
                if (y.IsSelected)
                {
                    stringa.Append(y.Descrizione);
                    stringa.Append(',');
                }
            }
            return stringa.ToString().TrimEnd(',');
        }
    }
}
