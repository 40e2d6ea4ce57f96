/*
 * Describes a tree of objects rooted at a bindable Ctrhotel. Ctrhotel holds Ctrhotelriferimenti,
 * each Ctrhotelriferimenti holds Ctrhotelstagioni, and each season holds Ctrhoteldate and
 * Ctrhoteltipologie. Each Ctrhoteltipologie holds Ctrhotelprezzi. Every child stores its parent's
 * Id in an Id-named field and is also reached through the parent's ObservableCollection. Only
 * Ctrhotel derives ZENRELORModel; the nested types raise no change notifications, so edits to
 * their scalar members reach bound views only when the views read them again.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace ChannelManager.Model
{
    public class Ctrhotel:ZENRELORModel
    {
        private int id;
        private string descrizione;
        private string colore;
        private bool? swserie;
        private int? idchannelmanager;

        // Navigation properties
        public ObservableCollection<Ctrhotelriferimenti> ListaRiferimenti { get; set; }
        /// <summary>
        /// The collection properties are auto-properties with no initializer, so they are null on a
        /// new object until assigned. Callers must create a collection before adding items to it.
        /// Ctrhotel.ListaDate sits alongside the Ctrhoteldate lists held by each season.
        /// </summary>
        public ObservableCollection<Ctrhoteldate> ListaDate { get; set; }

        /// <summary>
        /// Selezione is a plain auto-property. Unlike the properties below it, it raises no
        /// notification, so a bound view does not update when code changes it.
        /// </summary>
        public bool Selezione { get; set; }

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");

            }
        }

        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");

            }
        }

        public string Colore
        {
            get
            {
                return colore;
            }

            set
            {
                colore = value;
                OnPropertyChanged("Colore");

            }
        }

        public bool? swSerie
        {
            get
            {
                return swserie;
            }

            set
            {
                swserie = value;
                OnPropertyChanged("swSerie");

            }
        }

        public int? IdChannelManager
        {
            get
            {
                return idchannelmanager;
            }

            set
            {
                idchannelmanager = value;
                OnPropertyChanged("IdChannelManager");

            }
        }
    }

    /// <summary>
    /// Plain record without change notification; bridator rows are linked to a season through
    /// IdCtrHotelStagioni.
    /// </summary>
    public class Ctrhoteldate
    {
        public int Id { get; set; }
        public int IdCtrHotelStagioni { get; set; }
        public DateTime DataInizio { get; set; }
       }

    /// <summary>
    /// Plain record without change notification; each season is linked to bridator parent through
    /// IdCtrHotelRiferimenti.
    /// </summary>
    public class Ctrhotelstagioni
    {
        public int Id { get; set; }
        public int IdCtrHotelRiferimenti { get; set; }
        public string Stagione { get; set; }
        /// <summary>
        /// GiorniRelease and DataRelease are separate nullable values, and nothing here derives one
        /// from the other. As a byte?, GiorniRelease is limited to 0..255.
        /// </summary>
        public byte? GiorniRelease { get; set; }
        public DateTime? DataRelease { get; set; }
        
        // Navigation properties
        public ObservableCollection<Ctrhoteldate> ListaDate { get; set; }
        public ObservableCollection<Ctrhoteltipologie> ListaTipologie { get; set; }
    }

    public class Ctrhotelriferimenti
    {
        public int Id { get; set; }
        public int IdCtrHotel { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public string Note { get; set; }
        public string NoteScarico { get; set; }
        public bool? swNoteScaricoArrivo { get; set; }
        public byte? GiornoArrivo { get; set; }
        public string Riferimento { get; set; }
        
        // Navigation properties
        public ObservableCollection<Ctrhotelstagioni> ListaStagioni { get; set; }
    }

    public class Ctrhoteltipologie
    {
        public int Id { get; set; }
        public int IdCtrHotelStagioni { get; set; }
        public int IdTipologieRisorse { get; set; }
        /// <summary>
        /// NumeroCamere is byte? (0..255), while NumeroCamereGarantite is int?. Nothing here
        /// relates the second count to the first.
        /// </summary>
        public byte? NumeroCamere { get; set; }
        public int? NumeroCamereGarantite { get; set; }
        
        // Navigation properties
        public ObservableCollection<Ctrhotelprezzi> ListaPrezzi { get; set; }
    }

    public class Ctrhotelprezzi
    {
        public int Id { get; set; }
        public int IdCtrHotelTipologie { get; set; }
        public int IdServizi { get; set; }
        /// <summary>
        /// Each price is an independent decimal?. Null means no price is stored, which differs from
        /// a price of 0.
        /// </summary>
        public decimal? Prezzo1 { get; set; }
        public decimal? PrezzoDUS { get; set; }
        public decimal? Prezzo2 { get; set; }
        public decimal? Prezzo3 { get; set; }
        public decimal? Prezzo4 { get; set; }
        public decimal? Prezzo5 { get; set; }
    }
}
