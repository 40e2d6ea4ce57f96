/*
 * Three notifying models used around a day-by-day grid of employment relationships.
 * GiustificativiAssenzeMultipli holds one set of inputs: an attendance code, optional hours and an
 * optional date range. DipendentiMultipli is one grid row per employment relationship, with a
 * fixed block of 31 day slots. Each slot is a notifying swPresenzaNN text plus ToolTipNN, TagNN
 * and BackgroundNN values that do not notify. DipendentiMultipliCrea pairs a relationship id with
 * a single date.
 */
using Controlli.Command;
using GiustificativiAssenze.VVModel;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using System;
using System.ComponentModel.DataAnnotations;
using System.Windows.Media;
using System.Windows.Threading;
using System.Xml.Serialization;

namespace GiustificativiAssenze.Model
{
    /// <summary>
    /// PeriodoDal and PeriodoAl are nullable, so a date not yet picked is null rather than
    /// DateTime.MinValue as in Giustificativiassenze.
    /// </summary>
    public class GiustificativiAssenzeMultipli : ZENRELORModel
    {
        Presenzecodici codicepresenza;
        public Presenzecodici CodicePresenza
        {
            get { return codicepresenza; }
            set { codicepresenza = value; OnPropertyChanged("CodicePresenza"); }
        }
        decimal? ore;
        /// <summary>
        /// Null when no hours are entered; unlike Giustificativiassenze.Ore, no digit attributes
        /// are attached here.
        /// </summary>
        public decimal? Ore
        {
            get { return ore; }
            set { ore = value; OnPropertyChanged("Ore"); }
        }
        DateTime? periododal;
        /// <summary>
        /// Nothing here checks that PeriodoDal is not after PeriodoAl, and either one can be null
        /// on its own.
        /// </summary>
        public DateTime? PeriodoDal
        {
            get { return periododal; }
            set { periododal = value; OnPropertyChanged("PeriodoDal"); }
        }
        DateTime? periodoal;
        public DateTime? PeriodoAl
        {
            get { return periodoal; }
            set { periodoal = value; OnPropertyChanged("PeriodoAl"); }
        }
    }

    /// <summary>
    /// Grid row keyed by IdRapportoLavoro. Day numbers map to member names through a two-digit
    /// suffix: day 7 is swPresenza07, ToolTip07, Tag07 and Background07. There is no array or
    /// indexer over the days.
    /// </summary>
    public class DipendentiMultipli : ZENRELORModel
    {
        /// <summary>
        /// IdRapportoLavoro, RagionprineVane and ToolTip are plain auto-properties; set them before
        /// the row is bound, because later assignments raise no notification.
        /// </summary>
        public int IdRapportoLavoro { get; set; }
        public string RagionprineVane { get; set; }
        public string ToolTip { get; set; }
        /// <summary>
        /// Only day 01 has a Giorno property; no other day has one in this class.
        /// </summary>
        public string Giorno01 { get; set; }
        string swpresenza01;
        /// <summary>
        /// Each swPresenzaNN is the only member of its day that notifies, so it is the one whose
        /// later changes reach the view.
        /// </summary>
        public string swPresenza01
        {
            get { return swpresenza01; }
            set { swpresenza01 = value; OnPropertyChanged("swPresenza01"); }
        }
        /// <summary>
        /// ToolTip01, Tag01 and Background01 are plain auto-properties; a change after binding
        /// stays unseen until the row is bound again.
        /// </summary>
        public string ToolTip01 { get; set; }
        public string Tag01 { get; set; }
        /// <summary>
        /// SolidColorBrush is a WPF Freezable: a brush created on another thread and not frozen
        /// cannot be used by the UI thread that draws the cell.
        /// </summary>
        public SolidColorBrush Background01 { get; set; }
        string swpresenza02;
        public string swPresenza02
        {
            get { return swpresenza02; }
            set { swpresenza02 = value; OnPropertyChanged("swPresenza02"); }
        }
        public string ToolTip02 { get; set; }
        public string Tag02 { get; set; }
        public SolidColorBrush Background02 { get; set; }
        string swpresenza03;
        public string swPresenza03
        {
            get { return swpresenza03; }
            set { swpresenza03 = value; OnPropertyChanged("swPresenza03"); }
        }
        public string ToolTip03 { get; set; }
        public string Tag03 { get; set; }
        public SolidColorBrush Background03 { get; set; }
        string swpresenza04;
        public string swPresenza04
        {
            get { return swpresenza04; }
            set { swpresenza04 = value; OnPropertyChanged("swPresenza04"); }
        }
        public string ToolTip04 { get; set; }
        public string Tag04 { get; set; }
        public SolidColorBrush Background04 { get; set; }
        string swpresenza05;
        public string swPresenza05
        {
            get { return swpresenza05; }
            set { swpresenza05 = value; OnPropertyChanged("swPresenza05"); }
        }
        public string ToolTip05 { get; set; }
        public string Tag05 { get; set; }
        public SolidColorBrush Background05 { get; set; }
        string swpresenza06;
        public string swPresenza06
        {
            get { return swpresenza06; }
            set { swpresenza06 = value; OnPropertyChanged("swPresenza06"); }
        }
        public string ToolTip06 { get; set; }
        public string Tag06 { get; set; }
        public SolidColorBrush Background06 { get; set; }
        string swpresenza07;
        public string swPresenza07
        {
            get { return swpresenza07; }
            set { swpresenza07 = value; OnPropertyChanged("swPresenza07"); }
        }
        public string ToolTip07 { get; set; }
        public string Tag07 { get; set; }
        public SolidColorBrush Background07 { get; set; }
        string swpresenza08;
        public string swPresenza08
        {
            get { return swpresenza08; }
            set { swpresenza08 = value; OnPropertyChanged("swPresenza08"); }
        }
        public string ToolTip08 { get; set; }
        public string Tag08 { get; set; }
        public SolidColorBrush Background08 { get; set; }
        string swpresenza09;
        public string swPresenza09
        {
            get { return swpresenza09; }
            set { swpresenza09 = value; OnPropertyChanged("swPresenza09"); }
        }
        public string ToolTip09 { get; set; }
        public string Tag09 { get; set; }
        public SolidColorBrush Background09 { get; set; }
        string swpresenza10;
        public string swPresenza10
        {
            get { return swpresenza10; }
            set { swpresenza10 = value; OnPropertyChanged("swPresenza10"); }
        }
        public string ToolTip10 { get; set; }
        public string Tag10 { get; set; }
        public SolidColorBrush Background10 { get; set; }
        string swpresenza11;
        public string swPresenza11
        {
            get { return swpresenza11; }
            set { swpresenza11 = value; OnPropertyChanged("swPresenza11"); }
        }
        public string ToolTip11 { get; set; }
        public string Tag11 { get; set; }
        public SolidColorBrush Background11 { get; set; }
        string swpresenza12;
        public string swPresenza12
        {
            get { return swpresenza12; }
            set { swpresenza12 = value; OnPropertyChanged("swPresenza12"); }
        }
        public string ToolTip12 { get; set; }
        public string Tag12 { get; set; }
        public SolidColorBrush Background12 { get; set; }
        string swpresenza13;
        public string swPresenza13
        {
            get { return swpresenza13; }
            set { swpresenza13 = value; OnPropertyChanged("swPresenza13"); }
        }
        public string ToolTip13 { get; set; }
        public string Tag13 { get; set; }
        public SolidColorBrush Background13 { get; set; }
        string swpresenza14;
        public string swPresenza14
        {
            get { return swpresenza14; }
            set { swpresenza14 = value; OnPropertyChanged("swPresenza14"); }
        }
        public string ToolTip14 { get; set; }
        public string Tag14 { get; set; }
        public SolidColorBrush Background14 { get; set; }
        string swpresenza15;
        /// <summary>
        /// Mid-month slots behave like all the others; code that fills a row from a day number must
        /// turn it into the matching suffix itself, for example by a switch or by reflection on the
        /// property name.
        /// </summary>
        public string swPresenza15
        {
            get { return swpresenza15; }
            set { swpresenza15 = value; OnPropertyChanged("swPresenza15"); }
        }
        public string ToolTip15 { get; set; }
        public string Tag15 { get; set; }
        public SolidColorBrush Background15 { get; set; }
        string swpresenza16;
        public string swPresenza16
        {
            get { return swpresenza16; }
            set { swpresenza16 = value; OnPropertyChanged("swPresenza16"); }
        }
        public string ToolTip16 { get; set; }
        public string Tag16 { get; set; }
        public SolidColorBrush Background16 { get; set; }
        string swpresenza17;
        public string swPresenza17
        {
            get { return swpresenza17; }
            set { swpresenza17 = value; OnPropertyChanged("swPresenza17"); }
        }
        public string ToolTip17 { get; set; }
        public string Tag17 { get; set; }
        public SolidColorBrush Background17 { get; set; }
        string swpresenza18;
        public string swPresenza18
        {
            get { return swpresenza18; }
            set { swpresenza18 = value; OnPropertyChanged("swPresenza18"); }
        }
        public string ToolTip18 { get; set; }
        public string Tag18 { get; set; }
        public SolidColorBrush Background18 { get; set; }
        string swpresenza19;
        public string swPresenza19
        {
            get { return swpresenza19; }
            set { swpresenza19 = value; OnPropertyChanged("swPresenza19"); }
        }
        public string ToolTip19 { get; set; }
        public string Tag19 { get; set; }
        public SolidColorBrush Background19 { get; set; }
        string swpresenza20;
        public string swPresenza20
        {
            get { return swpresenza20; }
            set { swpresenza20 = value; OnPropertyChanged("swPresenza20"); }
        }
        public string ToolTip20 { get; set; }
        public string Tag20 { get; set; }
        public SolidColorBrush Background20 { get; set; }
        string swpresenza21;
        public string swPresenza21
        {
            get { return swpresenza21; }
            set { swpresenza21 = value; OnPropertyChanged("swPresenza21"); }
        }
        public string ToolTip21 { get; set; }
        public string Tag21 { get; set; }
        public SolidColorBrush Background21 { get; set; }
        string swpresenza22;
        public string swPresenza22
        {
            get { return swpresenza22; }
            set { swpresenza22 = value; OnPropertyChanged("swPresenza22"); }
        }
        public string ToolTip22 { get; set; }
        public string Tag22 { get; set; }
        public SolidColorBrush Background22 { get; set; }
        string swpresenza23;
        public string swPresenza23
        {
            get { return swpresenza23; }
            set { swpresenza23 = value; OnPropertyChanged("swPresenza23"); }
        }
        public string ToolTip23 { get; set; }
        public string Tag23 { get; set; }
        public SolidColorBrush Background23 { get; set; }
        string swpresenza24;
        public string swPresenza24
        {
            get { return swpresenza24; }
            set { swpresenza24 = value; OnPropertyChanged("swPresenza24"); }
        }
        public string ToolTip24 { get; set; }
        public string Tag24 { get; set; }
        public SolidColorBrush Background24 { get; set; }
        string swpresenza25;
        public string swPresenza25
        {
            get { return swpresenza25; }
            set { swpresenza25 = value; OnPropertyChanged("swPresenza25"); }
        }
        public string ToolTip25 { get; set; }
        public string Tag25 { get; set; }
        public SolidColorBrush Background25 { get; set; }
        string swpresenza26;
        public string swPresenza26
        {
            get { return swpresenza26; }
            set { swpresenza26 = value; OnPropertyChanged("swPresenza26"); }
        }
        public string ToolTip26 { get; set; }
        public string Tag26 { get; set; }
        public SolidColorBrush Background26 { get; set; }
        string swpresenza27;
        public string swPresenza27
        {
            get { return swpresenza27; }
            set { swpresenza27 = value; OnPropertyChanged("swPresenza27"); }
        }
        public string ToolTip27 { get; set; }
        public string Tag27 { get; set; }
        public SolidColorBrush Background27 { get; set; }
        /// <summary>
        /// Slots 29 to 31 exist on every row whatever the month's length; this class holds no month
        /// or year, so leaving them empty for shorter months is up to the code that fills the row.
        /// </summary>
        string swpresenza28;
        public string swPresenza28
        {
            get { return swpresenza28; }
            set { swpresenza28 = value; OnPropertyChanged("swPresenza28"); }
        }
        public string ToolTip28 { get; set; }
        public string Tag28 { get; set; }
        public SolidColorBrush Background28 { get; set; }
        string swpresenza29;
        public string swPresenza29
        {
            get { return swpresenza29; }
            set { swpresenza29 = value; OnPropertyChanged("swPresenza29"); }
        }
        public string ToolTip29 { get; set; }
        public string Tag29 { get; set; }
        public SolidColorBrush Background29 { get; set; }
        string swpresenza30;
        public string swPresenza30
        {
            get { return swpresenza30; }
            set { swpresenza30 = value; OnPropertyChanged("swPresenza30"); }
        }
        public string ToolTip30 { get; set; }
        public string Tag30 { get; set; }
        public SolidColorBrush Background30 { get; set; }
        string swpresenza31;
        /// <summary>
        /// Day 31 closes the block, so reflection over the names finds exactly 31 swPresenza
        /// properties.
        /// </summary>
        public string swPresenza31
        {
            get { return swpresenza31; }
            set { swpresenza31 = value; OnPropertyChanged("swPresenza31"); }
        }
        public string ToolTip31 { get; set; }
        public string Tag31 { get; set; }
        public SolidColorBrush Background31 { get; set; }
    }
    /// <summary>
    /// Pairs one employment relationship with one date; Data notifies and IdRapportoLavoro does
    /// not.
    /// </summary>
    public class DipendentiMultipliCrea : ZENRELORModel
    {
        public int IdRapportoLavoro { get; set; }
        DateTime data;
        public DateTime Data
        {
            // Non-nullable, so an unset value is DateTime.MinValue.
            get { return data; }
            set { data = value; OnPropertyChanged("Data"); }
        }
    }
}
