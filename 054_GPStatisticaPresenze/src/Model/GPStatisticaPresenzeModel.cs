/*
 * Plain data types for the lookups behind the report: companies, attendance codes and the
 * attendance settings row. It also includes a collection type that renders the chosen codes as
 * text.
 */
using System;
using System.Text;
using Libreria;
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;

namespace GPStatisticaPresenze.Model
{
    /// <summary>
    /// CaricaAziende fills this with Id, Codice and the company name taken from the linked
    /// anagrafica.
    /// </summary>
    public class Aziende : ZENRELORModel
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
    }

    /// <summary>
    /// Unlike its neighbours it does not derive from ZENRELORModel, so changing a property raises
    /// no change notification. Nearly every field is nullable, so an unset value reads as null
    /// rather than zero or false.
    /// </summary>
    public class Dgpresenze
    {
        public int Id { get; set; }
        public Nullable<int> Terminale { get; set; }
        public Nullable<bool> swAcquisizioneMultiFile { get; set; }
        public Nullable<int> CodPresAssenza { get; set; }
        public Nullable<int> CodPresFestivitaGoduta { get; set; }
        public Nullable<int> CodPresFestivitaNonGoduta { get; set; }
        public Nullable<int> CodPresFestivo { get; set; }
        public Nullable<int> CodPresFestivoDomenica { get; set; }
        public Nullable<int> CodPresNotturno { get; set; }
        public Nullable<int> CodPresNotturnoFestivo { get; set; }
        public Nullable<int> CodPresStraordinario { get; set; }
        public Nullable<int> CodPresStraordinarioSuccessivo { get; set; }
        public Nullable<int> CodPresStraordinarioNotturno { get; set; }
        public Nullable<int> CodPresStraordinarioNotturnoSuccessivo { get; set; }
        public Nullable<int> CodPresStraordinarioSabato { get; set; }
        public Nullable<int> CodPresStraordinarioSabatoSuccessivo { get; set; }
        public Nullable<TimeSpan> OraFineGiornata { get; set; }
        public Nullable<TimeSpan> OraIngressoTraslata { get; set; }
        public Nullable<TimeSpan> OreLimiteStraordinario { get; set; }
        public Nullable<int> CodPresLimiteStraordinario { get; set; }
        public Nullable<TimeSpan> OraInizioNotturnoConIntervallo { get; set; }
        public string TipoEsportazione { get; set; }
        public string PercorsoFile { get; set; }
        public Nullable<int> CodPresPerRiposoSettimanale { get; set; }
        public Nullable<bool> swStatisticheDecimali { get; set; }
        public Nullable<bool> swSabatoStraordinario { get; set; }
        public Nullable<bool> swDomenicaOrdinario { get; set; }
        public Nullable<int> CodPresStraordinarioFestivo { get; set; }
        public Nullable<int> CodPresStraordinarioFestivoNotturno { get; set; }
        public Nullable<int> IdRapportiLavoro { get; set; }
    }

    public class Presenzecodici : ZENRELORModel
    {
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        private string codice;
        /// <summary>
        /// The attribute carries 4 here and 30 on Descrizione below.
        /// </summary>
        [LunghezzaMax(4)]
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }
        private string descrizione;
        [LunghezzaMax(30)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        private bool swinputore;
        public bool swInputOre { get => swinputore; set { swinputore = value; OnPropertyChanged("swInputOre"); } }
        private bool isselected;
        /// <summary>
        /// ObservablePresenzecodiciList.ToString filters on this flag.
        /// </summary>
        public bool IsSelected { get => isselected; set { isselected = value; OnPropertyChanged("IsSelected"); } }
    }

    public class ObservablePresenzecodiciList : System.Collections.ObjectModel.ObservableCollection<Presenzecodici>
    {
        /// <summary>
        /// Joins the Descrizione of selected items, in list order, with commas. For example,
        /// selecting A and C from A, B, C builds "A,C,", which TrimEnd turns into "A,C". With
        /// nothing selected the result is empty. TrimEnd strips every trailing comma, so a last
        /// description that itself ends in commas loses them too.
        /// </summary>
        public override string ToString()
        {
            var builder = new StringBuilder();
            foreach (var item in Items)
            {
                if (item.IsSelected)
                {
                    builder.Append(item.Descrizione);
                    builder.Append(',');
                }
            }
            return builder.ToString().TrimEnd(',');
        }
    }
}
