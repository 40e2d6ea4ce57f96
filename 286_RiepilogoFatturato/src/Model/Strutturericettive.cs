/*
 * Holds one record of descriptive, code and location fields as a bindable model. Every setter
 * stores the value and then raises the inherited OnPropertyChanged with the property's own name,
 * so bound WPF controls refresh. RiepilogoFatturatoVVM loads a list of these through its provider,
 * offers it as the structure filter, passes the selected record's Id to the data queries and puts
 * its Descrizione into the report header.
 */
using LibreriaHotel.Model;
using LibreriaHotel;
using Libreria;
using System.Windows;
using RiepilogoFatturato.Model;
using Libreria.GestioneTabelle;
using System.Linq.Expressions;

namespace RiepilogoFatturato.Model
{
    /// <summary>
    /// RiepilogoFatturatoVVM also builds one of these itself, with Id 0 and Descrizione "TUTTE",
    /// and appends it when more than one record is loaded, so Id 0 stands for that extra entry in
    /// the filter list.
    /// </summary>
    public class Strutturericettive : Libreria.ZENRELORModel
    {
        private int id;
        private string descrizione;
        private string tipoesercizio;
        private string categoria;
        /// <summary>
        /// IdAzienda and IdAttivita are nullable and so can be left unset, while CodiceAzienda and
        /// CodiceAttivita are plain ints that read 0 until assigned.
        /// </summary>
        private short? idazienda;
        private int? idattivita;
        private string comunesede;
        private int codiceazienda;
        private int codiceattivita;
        private string provinciasede;
        private string codiceinvioistat;

        public int Id
        {
            get => this.id;
            set
            {
                this.id = value;
                // The setters notify even when the new value equals the old one, and the string
                // passed must spell the property name exactly, or bindings on that property will
                // not update.
                this.OnPropertyChanged("Id");
            }
        }

        public string Descrizione
        {
            get => this.descrizione;
            set
            {
                this.descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }

        public string TipoEsercizio
        {
            get => this.tipoesercizio;
            set
            {
                this.tipoesercizio = value;
                this.OnPropertyChanged("TipoEsercizio");
            }
        }

        public string Categoria
        {
            get => this.categoria;
            set
            {
                this.categoria = value;
                this.OnPropertyChanged("Categoria");
            }
        }

        public short? IdAzienda
        {
            get => this.idazienda;
            set
            {
                this.idazienda = value;
                this.OnPropertyChanged("IdAzienda");
            }
        }

        public int? IdAttivita
        {
            get => this.idattivita;
            set
            {
                this.idattivita = value;
                this.OnPropertyChanged("IdAttivita");
            }
        }

        public string ComuneSede
        {
            get => this.comunesede;
            set
            {
                this.comunesede = value;
                this.OnPropertyChanged("ComuneSede");
            }
        }

        public int CodiceAzienda
        {
            get => this.codiceazienda;
            set
            {
                this.codiceazienda = value;
                this.OnPropertyChanged("CodiceAzienda");
            }
        }

        public int CodiceAttivita
        {
            get => this.codiceattivita;
            set
            {
                this.codiceattivita = value;
                this.OnPropertyChanged("CodiceAttivita");
            }
        }

        public string ProvinciaSede
        {
            get => this.provinciasede;
            set
            {
                this.provinciasede = value;
                this.OnPropertyChanged("ProvinciaSede");
            }
        }

        public string CodiceInvioIstat
        {
            get => this.codiceinvioistat;
            set
            {
                this.codiceinvioistat = value;
                this.OnPropertyChanged("CodiceInvioIstat");
            }
        }
    }
}
