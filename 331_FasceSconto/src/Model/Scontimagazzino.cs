/*
 * Models one discount band of a price list as bindable properties whose setters store the value
 * and call OnPropertyChanged with the property name. The band's quantity tiers sit in
 * ListaScontiDettaglio as Scontimagazzinosconti items. For manufacturer, category and unit of
 * measure, the class keeps both a nullable id and a separate string. The IDataErrorInfo members
 * accept every value.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria;

namespace FasceSconto.Model
{
    /// <summary>
    /// One discount band of a price list, keyed by manufacturer, discount category and unit of
    /// measure, holding bridator quantity tiers in ListaScontiDettaglio.
    /// </summary>
    public class Scontimagazzino : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private short idazienda;
        private int? idlistinovendita;
        private int? idfornitore;
        /// <summary>
        /// IdProduttore is a nullable short, while Produttori.Id is a nullable int. Copying a
        /// manufacturer id across therefore needs an explicit narrowing cast.
        /// </summary>
        private short? idproduttore;
        private string produttore;
        private int? idcategoriasconto;
        private string categoriasconto;
        private int? idunitamisura;
        private string unitamisura;
        private string tiposconto;
        /// <summary>
        /// Starts as null, since the constructor sets only TipoSconto. The tier collection must be
        /// assigned before tiers are added.
        /// </summary>
        private ObservableCollection<Scontimagazzinosconti> listascontidettaglio;

        public int Id
        {
            get { return id; }
            set { this.id = value; OnPropertyChanged("Id"); }
        }

        public short IdAzienda
        {
            get { return idazienda; }
            set { this.idazienda = value; OnPropertyChanged("IdAzienda"); }
        }

        public int? IdListinoVendita
        {
            get { return idlistinovendita; }
            set { this.idlistinovendita = value; OnPropertyChanged("IdListinoVendita"); }
        }

        public int? IdFornitore
        {
            get { return idfornitore; }
            set { this.idfornitore = value; OnPropertyChanged("IdFornitore"); }
        }

        public short? IdProduttore
        {
            get { return idproduttore; }
            set { this.idproduttore = value; OnPropertyChanged("IdProduttore"); }
        }

        public string Produttore
        {
            get { return produttore; }
            set { this.produttore = value; OnPropertyChanged("Produttore"); }
        }

        public int? IdCategoriaSconto
        {
            get { return idcategoriasconto; }
            set { this.idcategoriasconto = value; OnPropertyChanged("IdCategoriaSconto"); }
        }

        public string CategoriaSconto
        {
            get { return categoriasconto; }
            set { this.categoriasconto = value; OnPropertyChanged("CategoriaSconto"); }
        }

        public int? IdUnitaMisura
        {
            get { return idunitamisura; }
            set { this.idunitamisura = value; OnPropertyChanged("IdUnitaMisura"); }
        }

        public string UnitaMisura
        {
            get { return unitamisura; }
            set { this.unitamisura = value; OnPropertyChanged("UnitaMisura"); }
        }

        [LunghezzaMax(1)]
        public string TipoSconto
        {
            get { return tiposconto; }
            set { this.tiposconto = value; OnPropertyChanged("TipoSconto"); }
        }

        public ObservableCollection<Scontimagazzinosconti> ListaScontiDettaglio
        {
            get { return listascontidettaglio; }
            set { this.listascontidettaglio = value; OnPropertyChanged("ListaScontiDettaglio"); }
        }

        /// <summary>
        /// A new band starts with TipoSconto "S"; the field is limited to one character by bridator
        /// attribute.
        /// </summary>
        public Scontimagazzino()
        {
            // Going through the property rather than the field means the TipoSconto change
            // notification fires during construction as well.
            TipoSconto = "S";
        }

        /// <summary>
        /// Always null, so no object-level error is reported for a band.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[String columnName]
        {
            get
            {
                // Every lookup sets IsValid to true and returns null, so no field of a band is
                // ever flagged as invalid.
                IsValid = true;

                string result = null;

                return result;
            }
        }
    }
}
