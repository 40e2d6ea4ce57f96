/*
 * Holds price-calculation values purely as settable properties; the class computes nothing and no
 * property reads another, so values such as Prezzo and swPrezzoIvato can disagree. Value-typed
 * members like IdCliente, Quantita and Prezzo cannot be null and start at zero, while Listino, the
 * costs and the discounts are nullable, so only for the latter can a caller tell unset from zero.
 */
using Libreria;
using System;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Carries the inputs and the result of one price calculation. Every setter raises a change
    /// event named by a string literal, so renaming a property without bridator literal silently breaks
    /// bindings.
    /// </summary>
    public class CalcoloPrezzi : ZENRELORModel
    {
        /// <summary>
        /// A plain int, so an unassigned client reads as 0 and looks the same as a real key of 0.
        /// </summary>
        private int idcliente;

        public int IdCliente
        {
            get { return idcliente; }
            set { idcliente = value; OnPropertyChanged("IdCliente"); }
        }

        /// <summary>
        /// Nullable, so a missing value stays null instead of falling back to 0.
        /// </summary>
        private int? listino;

        public int? Listino
        {
            get { return listino; }
            set { listino = value; OnPropertyChanged("Listino"); }
        }

        /// <summary>
        /// ArticoliEvadere.IdArticolo is int?, so copying from it needs an explicit choice such as
        /// ?? 0, or .Value, which throws InvalidOperationException on null.
        /// </summary>
        private int idarticolo;

        public int IdArticolo
        {
            get { return idarticolo; }
            set { idarticolo = value; OnPropertyChanged("IdArticolo"); }
        }

        /// <summary>
        /// Never null; an unassigned date reads as DateTime.MinValue.
        /// </summary>
        private DateTime datadocumento;

        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
        }

        /// <summary>
        /// Non-nullable, while ArticoliEvadere.Quantita is decimal?, so the same null handling
        /// applies when copying between them.
        /// </summary>
        private decimal quantita;

        public decimal Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged("Quantita"); }
        }

        private int? idcategoria;

        public int? IdCategoria
        {
            get { return idcategoria; }
            set { idcategoria = value; OnPropertyChanged("IdCategoria"); }
        }

        private int? idproduttore;

        public int? IdProduttore
        {
            get { return idproduttore; }
            set { idproduttore = value; OnPropertyChanged("IdProduttore"); }
        }

        /// <summary>
        /// Also a plain int here but int? in ArticoliEvadere, so an unset unit reads as 0.
        /// </summary>
        private int idunitamisura;

        public int IdUnitaMisura
        {
            get { return idunitamisura; }
            set { idunitamisura = value; OnPropertyChanged("IdUnitaMisura"); }
        }

        /// <summary>
        /// Five independent nullable costs; nothing here chooses among them, so any of them may be
        /// null when a calculation reads it.
        /// </summary>
        private decimal? costoultimo;

        public decimal? CostoUltimo
        {
            get { return costoultimo; }
            set { costoultimo = value; OnPropertyChanged("CostoUltimo"); }
        }

        private decimal? costomedio;

        public decimal? CostoMedio
        {
            get { return costomedio; }
            set { costomedio = value; OnPropertyChanged("CostoMedio"); }
        }

        private decimal? costomediointerno;

        public decimal? CostoMedioInterno
        {
            get { return costomediointerno; }
            set { costomediointerno = value; OnPropertyChanged("CostoMedioInterno"); }
        }

        private decimal? costomedioiniziale;

        public decimal? CostoMedioIniziale
        {
            get { return costomedioiniziale; }
            set { costomedioiniziale = value; OnPropertyChanged("CostoMedioIniziale"); }
        }

        private decimal? costomedioponderato;

        public decimal? CostoMedioPonderato
        {
            get { return costomedioponderato; }
            set { costomedioponderato = value; OnPropertyChanged("CostoMedioPonderato"); }
        }

        private decimal? costoalto;

        public decimal? CostoAlto
        {
            get { return costoalto; }
            set { costoalto = value; OnPropertyChanged("CostoAlto"); }
        }

        /// <summary>
        /// Free text with no check on its value, so a misspelt value is stored without error.
        /// </summary>
        private string tipocalcolo;

        public string TipoCalcolo
        {
            get { return tipocalcolo; }
            set { tipocalcolo = value; OnPropertyChanged("TipoCalcolo"); }
        }

        private int? idcalcololistino;

        public int? IdCalcoloListino
        {
            get { return idcalcololistino; }
            set { idcalcololistino = value; OnPropertyChanged("IdCalcoloListino"); }
        }

        /// <summary>
        /// A string as well, so any ordering it describes is interpreted outside this class.
        /// </summary>
        private string ordinecalcoloprezzo;

        public string OrdineCalcoloPrezzo
        {
            get { return ordinecalcoloprezzo; }
            set { ordinecalcoloprezzo = value; OnPropertyChanged("OrdineCalcoloPrezzo"); }
        }

        /// <summary>
        /// Defaults to 0, so a price that was never computed looks the same as a zero price.
        /// </summary>
        private decimal prezzo;

        public decimal Prezzo
        {
            get { return prezzo; }
            set { prezzo = value; OnPropertyChanged("Prezzo"); }
        }

        /// <summary>
        /// Three states: a test written as == true treats null as false, while .Value throws on
        /// null.
        /// </summary>
        private bool? swprezzoivato;

        public bool? swPrezzoIvato
        {
            get { return swprezzoivato; }
            set { swprezzoivato = value; OnPropertyChanged("swPrezzoIvato"); }
        }

        private decimal? sconto01;

        public decimal? Sconto01
        {
            get { return sconto01; }
            set { sconto01 = value; OnPropertyChanged("Sconto01"); }
        }

        private decimal? sconto02;

        public decimal? Sconto02
        {
            get { return sconto02; }
            set { sconto02 = value; OnPropertyChanged("Sconto02"); }
        }

        private decimal? sconto03;

        public decimal? Sconto03
        {
            get { return sconto03; }
            set { sconto03 = value; OnPropertyChanged("Sconto03"); }
        }

        private decimal? scontoimporto;

        public decimal? ScontoImporto
        {
            get { return scontoimporto; }
            set { scontoimporto = value; OnPropertyChanged("ScontoImporto"); }
        }
        
        /// <summary>
        /// Non-nullable unlike the Sconto values above, so these read 0 when nothing has been
        /// assigned.
        /// </summary>
        private decimal quantitapromozione;

        public decimal QuantitaPromozione
        {
            get { return quantitapromozione; }
            set { quantitapromozione = value; OnPropertyChanged("QuantitaPromozione"); }
        }

        private decimal quantitasconto;

        public decimal QuantitaSconto
        {
            get { return quantitasconto; }
            set { quantitasconto = value; OnPropertyChanged("QuantitaSconto"); }
        }

        private string tiposconto;

        public string TipoSconto
        {
            get { return tiposconto; }
            set { tiposconto = value; OnPropertyChanged("TipoSconto"); }
        }


    }


}
