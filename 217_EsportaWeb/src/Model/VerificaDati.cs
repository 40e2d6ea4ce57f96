/*
 * Holds search state for a month, year and company selection, plus DatiDownload rows whose
 * read-only properties format publication and download times as display text.
 */
using System;
using System.Collections.Generic;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
namespace EsportaWeb.Model
{
    public class VerificaDati
    {
        public int MeseRicerca { get; set; }
        public int AnnoRicerca { get; set; }
        public Tabelle AziendaRicerca { get; set; }
        public ObservableCollection<Tabelle> Aziende { get; set; }
        public List<DatiDownload> DatiDownload { get; set; }


        public VerificaDati()
        {
            Aziende = new ObservableCollection<Tabelle>();
            // Month and year are copied from Libreria.InfoGlobali at construction; later changes
            // there do not update them.
            MeseRicerca = Libreria.InfoGlobali.MeseCorrente;
            AnnoRicerca = Libreria.InfoGlobali.AnnoCorrente;
        }
    }
    public class DatiDownload
    {
        public string Dipendente { get; set; }
        public string Azienda { get; set; }
        public int MeseCompetenza { get; set; }
        public DateTime? DataDownload { get; set; }
        /// <summary>
        /// Returns NON SCARICATO when no download time is set; otherwise a time of 9:05 renders as
        /// the date followed by alle ore 09:05.
        /// </summary>
        public string Scaricatoil { get { if (!DataDownload.HasValue)
                    return "NON SCARICATO";
                else
                {
                    DateTime data=DataDownload.Value;
                    return data.Date.ToString("dd/MM/yyyy") + " alle ore " + data.Hour.ToString("00") + ":" + data.Minute.ToString("00");
                }
            }
        }
        public string Descrizione { get; set; }
        public DateTime DataPubblicazione { get; set; }
        /// <summary>
        /// Needs no null check because DataPubblicazione is not nullable; an unassigned value
        /// prints as 01/01/0001 alle ore 00:00.
        /// </summary>
        public string Pubblicatoil { get { return DataPubblicazione.Date.ToString("dd/MM/yyyy") + " alle ore " + DataPubblicazione.Hour.ToString("00") + ":" + DataPubblicazione.Minute.ToString("00"); } }
    }
}
