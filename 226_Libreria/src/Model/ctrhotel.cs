/*
 * Holds one ctrhotel row with its pricing settings and display fields, plus ten lists of rows that
 * refer to it. Among them is clifor, whose ctrhotel navigation points here. The constructor starts
 * each list empty, so a new instance can collect children before it is saved.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhotel
    /// </summary>
    public class ctrhotel
    {
        public int Id { get; set; }
        /// <summary>
        /// This decimal? has no range check here. Null and 0 are distinct, and any arithmetic with
        /// a null side yields null.
        /// </summary>
        public decimal? PercentualeVariazionePrezzi { get; set; }
        /// <summary>
        /// IdChannelManager is a bare int? with no navigation, the same as the column of that name
        /// on clifor.
        /// </summary>
        public int? IdChannelManager { get; set; }
        public string TipoListino { get; set; }
        /// <summary>
        /// swSerie is bool?, so null is a third state besides true and false.
        /// </summary>
        public bool? swSerie { get; set; }
        public string Descrizione { get; set; }
        public string Colore { get; set; }
        public virtual List<preventiviimpegno>? preventiviimpegno { get; set; }
        public virtual List<clifor>? clifor { get; set; }
        public virtual List<anagrafica>? anagrafica { get; set; }
        public virtual List<tipologierisorse>? tipologierisorse { get; set; }
        public virtual List<ctrhotelriferimenti>? ctrhotelriferimenti { get; set; }
        public virtual List<prenotazioni>? prenotazioni { get; set; }
        public virtual List<ctrhotelprezzidata>? ctrhotelprezzidata { get; set; }
        public virtual List<risorse>? risorse { get; set; }
        public virtual List<obvitix>? obvitix { get; set; }
        public virtual List<ctrhotelstoricoprezzi>? ctrhotelstoricoprezzi { get; set; }

        public ctrhotel()
        {
            this.preventiviimpegno = new List<preventiviimpegno>();
            this.clifor = new List<clifor>();
            this.anagrafica = new List<anagrafica>();
            this.tipologierisorse = new List<tipologierisorse>();
            this.ctrhotelriferimenti = new List<ctrhotelriferimenti>();
            this.prenotazioni = new List<prenotazioni>();
            this.ctrhotelprezzidata = new List<ctrhotelprezzidata>();
            this.risorse = new List<risorse>();
            this.obvitix = new List<obvitix>();
            this.ctrhotelstoricoprezzi = new List<ctrhotelstoricoprezzi>();
        }
    }
}
