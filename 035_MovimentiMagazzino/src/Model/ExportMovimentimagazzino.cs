/*
 * Collects everything exported for one warehouse movement document into separate collections, one
 * per detail kind, alongside the electronic-invoice data held in FileXml, FileXmlLayer1 and
 * FileSignature. The class has no logic: callers fill the collections and read them back. Because
 * each one is an ObservableCollection, any view bound to it is notified as rows are added or
 * removed.
 */
using System.Collections.ObjectModel;
using LibreriaMagazzino.Configurazioni;
using LibreriaMagazzino.Exp.Trasform;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.Exp;
using GestioneAnagrafica.Model;
using Microsoft.EntityFrameworkCore;
using Libreria;
using GestioneAnagrafica.wrk;
using System.Collections.Generic;
using GestioneAnagrafica;
using static Libreria.ControlliLibrerie;
using GestioneAnagrafica.Exp;
using GestioneAnagrafica.Configurazioni;
using static Libreria.GestioneTabelle.Calcoli;
using Libreria.Pdf;
using System.Windows;
using static Libreria.GestioneTabelle.ManipolazioneStringhe;
using LibreriaMagazzino.Exp;
using Libreria.Sql;
using Controlli;
using LibreriaContabilita.Model;
using GestioneAnagrafica.wrk.Dati;
using FatturazioneElettronica.Model;

#nullable disable
namespace MovimentiMagazzino.Model
{
    /// <summary>
    /// Export container for a whole movement document. Each detail kind has bridator own collection, and
    /// all but FileXml start empty, so callers can add to them without a null check.
    /// </summary>
    public class ExportMovimentimagazzino
    {


        /// <summary>
        /// Every collection property has a public setter, so assigning a new instance replaces the
        /// collection outright. Code or bindings still holding the previous instance keep seeing
        /// the old rows, and assigning null would bring back the need for a null check.
        /// </summary>
        public ObservableCollection<ExportMovimentimagazzinoarticoli> ExportMovimentimagazzinoarticoli { get; set; } = new ObservableCollection<ExportMovimentimagazzinoarticoli>();

        public ObservableCollection<ExportMovimentimagazzinoaccise> ExportMovimentimagazzinoaccise { get; set; } = new ObservableCollection<ExportMovimentimagazzinoaccise>();

        public ObservableCollection<ExportMovimentimagazzinoaltridati> ExportMovimentimagazzinoaltridati { get; set; } = new ObservableCollection<ExportMovimentimagazzinoaltridati>();

        public ObservableCollection<ExportMovimentimagazzinocertificazioni> ExportMovimentimagazzinocertificazioni { get; set; } = new ObservableCollection<ExportMovimentimagazzinocertificazioni>();

        public ObservableCollection<ExportMovimentimagazzinoconti> ExportMovimentimagazzinoconti { get; set; } = new ObservableCollection<ExportMovimentimagazzinoconti>();

        public ObservableCollection<ExportMovimentimagazzinoiva> ExportMovimentimagazzinoiva { get; set; } = new ObservableCollection<ExportMovimentimagazzinoiva>();

        public ObservableCollection<ExportMovimentimagazzinolog> ExportMovimentimagazzinolog { get; set; } = new ObservableCollection<ExportMovimentimagazzinolog>();

        public ObservableCollection<ExportMovimentimagazzinorate> ExportMovimentimagazzinorate { get; set; } = new ObservableCollection<ExportMovimentimagazzinorate>();

        public ObservableCollection<ExportMovimentimagazzinoraccordo> ExportMovimentimagazzinoraccordo { get; set; } = new ObservableCollection<ExportMovimentimagazzinoraccordo>();

        public ObservableCollection<ExportMovimentimagazzinoritenute> ExportMovimentimagazzinoritenute { get; set; } = new ObservableCollection<ExportMovimentimagazzinoritenute>();
        /// <summary>
        /// File xml se è un documento di import da fattura elettronica
        /// </summary>
        public ObservableCollection<Tabellafe> FileXml { get; set; }
        /// <summary>
        /// Each element is a whole List of layer-1 rows, so one entry groups several rows. Changes
        /// inside an inner List raise no notification, since only the outer collection is
        /// observable.
        /// </summary>
        public ObservableCollection<List<Tabellafexmllayer1>> FileXmlLayer1 { get; set; } = new ObservableCollection<List<Tabellafexmllayer1>>();
        /// <summary>
        /// Starts empty like the detail collections, so it can be enumerated at once, while FileXml
        /// must be checked for null first.
        /// </summary>
        public ObservableCollection<Tabellafesignature> FileSignature { get; set; } = new ObservableCollection<Tabellafesignature>();


    }
}
