/*
 * Plain holder classes with no change notification that gather data for one IdAnagrafica. They
 * hold rapporti with start and optional end dates, numbered positions, INPS positions with
 * amounts, two TamponeCollaboratore slots, and INPDAP and sport month markers. Every per-month
 * array is created with twelve slots set to "N", so readers can index 0 to 11 without null checks
 * unless a caller replaces the array. TamponeAcquisizione creates its three lists and its Inpdap
 * and Sport objects itself, so items can be added at once.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace DichiarazioniAnnuali.Model
{
    public class TamponeAcquisizione
    {
        public int IdAnagrafica { get; set; }
        public decimal? RegionaleDovutaAppoggio { get; set; }
        public decimal? ComunaleDovutaAppoggio { get; set; }
        public ObservableCollection<TamponeRapporti> ListaRapporti { get; set; }
        public ObservableCollection<TamponePosizioni> ListaPosizioni { get; set; }
        public ObservableCollection<TamponePosizioniInps> ListaPosizioniInps { get; set; }
        public TamponeCollaboratore PosizioneCollaboratore { get; set; }
        public TamponeCollaboratore PosizioneSportivi { get; set; }
        public bool swNotaAL { get; set; }
        public TamponeInpdap TamponeInpdap { get; set; }
        public TamponeSport TamponeSport { get; set; }

        /// <summary>
        /// PosizioneCollaboratore and PosizioneSportivi are not created here and stay null until
        /// assigned. RegionaleDovutaAppoggio and ComunaleDovutaAppoggio start null, and swNotaAL
        /// starts false.
        /// </summary>
        public TamponeAcquisizione()
        {
            ListaRapporti = new ObservableCollection<TamponeRapporti>();
            ListaPosizioni = new ObservableCollection<TamponePosizioni>();
            ListaPosizioniInps = new ObservableCollection<TamponePosizioniInps>();
            TamponeInpdap = new TamponeInpdap();
            TamponeSport = new TamponeSport();
        }
    }

    public class TamponeRapporti
    {
        public DateTime DataAssunzione { get; set; }
        /// <summary>
        /// DataAssunzione is a plain DateTime and reads DateTime.MinValue if never set, while
        /// DataLicenziamento can be null.
        /// </summary>
        public DateTime? DataLicenziamento { get; set; }
        public string Tipo { get; set; }
        public bool swTrasformato { get; set; }
    }

    public class TamponePosizioni
    {
        public string Numero { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public string Qualifica { get; set; }
        public string Comune { get; set; }
    }

    public class TamponePosizioniInps
    {
        public string Matricola { get; set; }
        public string TipoPosizione { get; set; }
        public decimal? ImponibilePrevidenziale { get; set; }
        public decimal? ContributiLavoratore { get; set; }
        public decimal? EsoneroContributiL2342021 { get; set; }
        public decimal? EsoneroContributiL2132023 { get; set; }
        public string[] Mesi { get; set; }
        public bool swEnpals { get; set; }

        /// <summary>
        /// Mesi gets twelve elements at indices 0 to 11, each starting as "N"; Mesi[2], for
        /// example, is the third slot. The setter can still replace the whole array with one of any
        /// length.
        /// </summary>
        public TamponePosizioniInps()
        {
            Mesi = new string[12];
            for (int i = 0; i < 12; i++)
            {
                Mesi[i] = "N";
            }
        }
    }

    public class TamponeInpdap
    {
        public bool swEsiste { get; set; }
        public string[] MesiInpdap { get; set; }

        /// <summary>
        /// swEsiste is set to false explicitly, which matches the bool default. MesiInpdap is
        /// filled the same way as Mesi in TamponePosizioniInps.
        /// </summary>
        public TamponeInpdap()
        {
            swEsiste = false;
            MesiInpdap = new string[12];
            for (int i = 0; i < 12; i++)
            {
                MesiInpdap[i] = "N";
            }
        }
    }

    public class TamponeSport
    {
        public bool swEsiste { get; set; }
        public string[] MesiSport { get; set; }

        /// <summary>
        /// Same setup as TamponeInpdap, applied to MesiSport.
        /// </summary>
        public TamponeSport()
        {
            swEsiste = false;
            MesiSport = new string[12];
            for (int i = 0; i < 12; i++)
            {
                MesiSport[i] = "N";
            }
        }
    }

    public class TamponeCollaboratore
    {
        public decimal? Compensi { get; set; }
        public decimal? ImponibileContributivo { get; set; }
        public decimal? ImponibileIVS { get; set; }
        public decimal? Contributi { get; set; }
        public decimal? ContributiLavoratore { get; set; }
        public decimal? ContributiVersati { get; set; }
        public string[] Mesi { get; set; }
        public string TipoPosizione { get; set; }

        /// <summary>
        /// Only Mesi is prepared here. Every amount and TipoPosizione start null.
        /// </summary>
        public TamponeCollaboratore()
        {
            Mesi = new string[12];
            for (int i = 0; i < 12; i++)
            {
                Mesi[i] = "N";
            }
        }
    }
}
