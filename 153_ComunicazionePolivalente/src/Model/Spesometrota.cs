/*
 * Holds the per-section counters of a parent record identified by IdSpesometro, one nullable
 * integer per section plus a module number, with every setter raising a change notification for
 * bound views. Validation requires only IdSpesometro: the IDataErrorInfo indexer returns a message
 * solely for that column and recomputes the inherited IsValid flag on every call. None of the
 * counters are checked, so they may be null, zero or negative and the row still validates.
 */
using System.Windows;
using System.ComponentModel;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Libreria;
using ControlliTelematici;
using System.ComponentModel.DataAnnotations;

namespace ComunicazionePolivalente.Model
{
    public class Spesometrota : Libreria.ZENRELORModel, IDataErrorInfo
    {
        int id;

        public int Id
        {
            get { return id; }
            // The name string given to OnPropertyChanged must match the property exactly, since it
            // is a plain literal; the same holds for every setter below.
            set { id = value; OnPropertyChanged("Id"); }
        }

        int idspesometro;

        public int IdSpesometro
        {
            get { return idspesometro; }
            set { idspesometro = value; OnPropertyChanged("IdSpesometro"); }
        }

        /// <summary>
        /// Null is a separate stored state from zero, so code reading the counters must handle
        /// both.
        /// </summary>
        int? numerorighiquadrofa;

        /// <summary>
        /// The setter stores any int; the 6-digit limit is carried only by the attribute, not
        /// enforced here.
        /// </summary>
        [CifreIntere(6)]
        public int? NumeroRighiQuadroFA
        {
            get { return numerorighiquadrofa; }
            set { numerorighiquadrofa = value; OnPropertyChanged("NumeroRighiQuadroFA"); }
        }

        int? numerorighiquadrosa;

        [CifreIntere(6)]
        public int? NumeroRighiQuadroSA
        {
            get { return numerorighiquadrosa; }
            set { numerorighiquadrosa = value; OnPropertyChanged("NumeroRighiQuadroSA"); }
        }

        int? numerorighiblacklistquadrobl;

        [CifreIntere(6)]
        public int? NumeroRighiBlackListQuadroBL
        {
            get { return numerorighiblacklistquadrobl; }
            set { numerorighiblacklistquadrobl = value; OnPropertyChanged("NumeroRighiBlackListQuadroBL"); }
        }

        int? numerorighinrquadrobl;

        [CifreIntere(6)]
        public int? NumeroRighiNRQuadroBL
        {
            get { return numerorighinrquadrobl; }
            set { numerorighinrquadrobl = value; OnPropertyChanged("NumeroRighiNRQuadroBL"); }
        }

        int? numerorighianrquadrobl;

        [CifreIntere(6)]
        public int? NumeroRighiANRQuadroBL
        {
            get { return numerorighianrquadrobl; }
            set { numerorighianrquadrobl = value; OnPropertyChanged("NumeroRighiANRQuadroBL"); }
        }

        int? numerofatturequadrofe;

        [CifreIntere(6)]
        public int? NumeroFattureQuadroFE
        {
            get { return numerofatturequadrofe; }
            set { numerofatturequadrofe = value; OnPropertyChanged("NumeroFattureQuadroFE"); }
        }

        int? numeroriepilogativiquadrofe;

        [CifreIntere(6)]
        public int? NumeroRiepilogativiQuadroFE
        {
            get { return numeroriepilogativiquadrofe; }
            set { numeroriepilogativiquadrofe = value; OnPropertyChanged("NumeroRiepilogativiQuadroFE"); }
        }

        int? numerofatturequadrofr;

        [CifreIntere(6)]
        public int? NumeroFattureQuadroFR
        {
            get { return numerofatturequadrofr; }
            set { numerofatturequadrofr = value; OnPropertyChanged("NumeroFattureQuadroFR"); }
        }

        int? numeroriepilogativiquadrofr;

        [CifreIntere(6)]
        public int? NumeroRiepilogativiQuadroFR
        {
            get { return numeroriepilogativiquadrofr; }
            set { numeroriepilogativiquadrofr = value; OnPropertyChanged("NumeroRiepilogativiQuadroFR"); }
        }

        int? numeronotequadrone;

        [CifreIntere(6)]
        public int? NumeroNoteQuadroNE
        {
            get { return numeronotequadrone; }
            set { numeronotequadrone = value; OnPropertyChanged("NumeroNoteQuadroNE"); }
        }

        int? numeronotequadronr;

        [CifreIntere(6)]
        public int? NumeroNoteQuadroNR
        {
            get { return numeronotequadronr; }
            set { numeronotequadronr = value; OnPropertyChanged("NumeroNoteQuadroNR"); }
        }

        int? numerorighiquadrodf;

        [CifreIntere(6)]
        public int? NumeroRighiQuadroDF
        {
            get { return numerorighiquadrodf; }
            set { numerorighiquadrodf = value; OnPropertyChanged("NumeroRighiQuadroDF"); }
        }

        int? numerorighiquadrofn;

        [CifreIntere(6)]
        public int? NumeroRighiQuadroFN
        {
            get { return numerorighiquadrofn; }
            set { numerorighiquadrofn = value; OnPropertyChanged("NumeroRighiQuadroFN"); }
        }

        int? numerorighiquadrose;

        [CifreIntere(6)]
        public int? NumeroRighiQuadroSE
        {
            get { return numerorighiquadrose; }
            set { numerorighiquadrose = value; OnPropertyChanged("NumeroRighiQuadroSE"); }
        }

        int? numeroclientiquadrotu;

        /// <summary>
        /// Like the other counters, this one has no lower or upper bound check in its setter.
        /// </summary>
        [CifreIntere(6)]
        public int? NumeroClientiQuadroTU
        {
            get { return numeroclientiquadrotu; }
            set { numeroclientiquadrotu = value; OnPropertyChanged("NumeroClientiQuadroTU"); }
        }

        int? numeromodulo;

        /// <summary>
        /// NumeroModulo declares 8 digits, wider than the 6 declared on each counter.
        /// </summary>
        [CifreIntere(8)]
        public int? NumeroModulo
        {
            get { return numeromodulo; }
            set { numeromodulo = value; OnPropertyChanged("NumeroModulo"); }
        }

        /// <summary>
        /// Error always returns null, so only per-column messages reach the view.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and recomputed on every indexer call and depends only on
                // IdSpesometro, whichever column is asked: with IdSpesometro 0, asking for
                // NumeroRighiQuadroFA returns null but sets IsValid false, and asking for
                // IdSpesometro returns the required-field message.
                IsValid = true;
                string messaggio_richiesto = @"Campo obbligatorio";
                string errori = null; 
                 
                // Id is not checked, so a row with Id 0 and a nonzero IdSpesometro is valid.
                if (IdSpesometro == 0) { IsValid = false; if (columnName == "IdSpesometro") errori = messaggio_richiesto; }

                return errori;
            }
        }
    }
}
