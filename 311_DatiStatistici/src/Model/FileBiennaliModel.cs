/*
 * Plain data classes with auto-properties and no change notification, unlike the ZENRELORModel
 * types of this namespace. Anticipazioni pairs a month with an amount, and DatiBiennali describes
 * one employment relationship. The numbered DatiBiennali classes are table rows that pair an MF
 * and an F figure per column, as int counts in some and decimal amounts in others. Nothing here
 * fills, sums or checks the values, so totals and pairs depend entirely on the code that builds
 * the rows.
 */
namespace DatiStatistici.Model
{
    /// <summary>
    /// Mese is a plain int with no range check. Importo is a non-nullable decimal, so an unset
    /// amount reads 0.
    /// </summary>
    public class Anticipazioni
    {
        public int Mese { get; set; }
        public decimal Importo { get; set; }
    }
    /// <summary>
    /// One record per IdRapporto, mixing descriptive strings, bool switches, hour totals and
    /// several retribution amounts, all non-nullable.
    /// </summary>
    public class DatiBiennali
    {
        public int IdRapporto { get; set; }
        public string Sesso { get; set; }
        public string CCNL { get; set; }
        public string Qualifica { get; set; }
        public bool swDisabile { get; set; }
        public string Livello { get; set; }
        public bool swPromozione { get; set; }
        public string TipoAssunzione { get; set; }
        public bool swPT { get; set; }
        public decimal OreLavorate { get; set; }
        public decimal OreStraordinarie { get; set; }
        /// <summary>
        /// swAssuntoAnno is a bool, while LicenziamentoAnno and Trasformazione are strings and so
        /// can carry text rather than just yes or no.
        /// </summary>
        public bool swAssuntoAnno { get; set; }
        public string LicenziamentoAnno { get; set; }
        public string Trasformazione { get; set; }
        public decimal RetribuzioneIniziale { get; set; }
        public decimal RetribuzioneFinale { get; set; }        
        public decimal Retribuzione { get; set; }        
        public decimal RetribuzioneStraordinari { get; set; }        
        public decimal RetribuzioneSuperminimo { get; set; }        
    }
    /// <summary>
    /// Rows of int counts with one MF and one F value per category. TotaliMF and TotaliF are stored
    /// like the other columns, not derived from the category columns.
    /// </summary>
    public class DatiBiennali21
    {
        public string Descrizione { get; set; }
        public int DirigentiMF { get; set; }
        public int DirigentiF { get; set; }
        public int QuadriMF { get; set; }
        public int QuadriF { get; set; }
        public int ImpiegatiMF { get; set; }
        public int ImpiegatiF { get; set; }
        public int OperaiMF { get; set; }
        public int OperaiF { get; set; }
        public int TotaliMF { get; set; }
        public int TotaliF { get; set; }
        public int DisabiliMF { get; set; }
        public int DisabiliF { get; set; }

    }
    /// <summary>
    /// Keyed by CCNL, Contratto, Livello, Qualifica and an int Disabile, unlike the bool swDisabile
    /// of DatiBiennali.
    /// </summary>
    public class DatiBiennali22
    {
        public string CCNL { get; set; }
        public string Contratto { get; set; }        
        public string Livello { get; set; }        
        public string Qualifica { get; set; }        
        public int Disabile { get; set; }        
        public int OccupazioneMF { get; set; }        
        public int OccupazioneF { get; set; }        
        public int PromozioniMF { get; set; }        
        public int PromozioniF { get; set; }        
        public int AssunzioniMF { get; set; }        
        public int AssunzioniF { get; set; }        
    } 
    /// <summary>
    /// Same layout as DatiBiennali21 but with decimal values, so it can hold amounts or fractions
    /// rather than counts.
    /// </summary>
    public class DatiBiennali23
    {
        public string Descrizione { get; set; }
        public decimal DirigentiMF { get; set; }
        public decimal DirigentiF { get; set; }
        public decimal QuadriMF { get; set; }
        public decimal QuadriF { get; set; }
        public decimal ImpiegatiMF { get; set; }
        public decimal ImpiegatiF { get; set; }
        public decimal OperaiMF { get; set; }
        public decimal OperaiF { get; set; }
        public decimal TotaliMF { get; set; }
        public decimal TotaliF { get; set; }
        public decimal DisabiliMF { get; set; }
        public decimal DisabiliF { get; set; }

    }
    /// <summary>
    /// Same as DatiBiennali21 with an extra Codice string ahead of Descrizione.
    /// </summary>
    public class DatiBiennali24
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int DirigentiMF { get; set; }
        public int DirigentiF { get; set; }
        public int QuadriMF { get; set; }
        public int QuadriF { get; set; }
        public int ImpiegatiMF { get; set; }
        public int ImpiegatiF { get; set; }
        public int OperaiMF { get; set; }
        public int OperaiF { get; set; }
        public int TotaliMF { get; set; }
        public int TotaliF { get; set; }
        public int DisabiliMF { get; set; }
        public int DisabiliF { get; set; }

    }
    /// <summary>
    /// Same columns as DatiBiennali23, decimal throughout.
    /// </summary>
    public class DatiBiennali241
    {
        public string Descrizione { get; set; }
        public decimal DirigentiMF { get; set; }
        public decimal DirigentiF { get; set; }
        public decimal QuadriMF { get; set; }
        public decimal QuadriF { get; set; }
        public decimal ImpiegatiMF { get; set; }
        public decimal ImpiegatiF { get; set; }
        public decimal OperaiMF { get; set; }
        public decimal OperaiF { get; set; }
        public decimal TotaliMF { get; set; }
        public decimal TotaliF { get; set; }
        public decimal DisabiliMF { get; set; }
        public decimal DisabiliF { get; set; }

    }
    /// <summary>
    /// Same key columns as DatiBiennali22, with a decimal MonteAnnuo pair in place of the counts.
    /// </summary>
    public class DatiBiennali27
    {
        public string CCNL { get; set; }
        public string Contratto { get; set; }
        public string Livello { get; set; }
        public string Qualifica { get; set; }
        public int Disabile { get; set; }
        public decimal MonteAnnuoMF { get; set; }
        public decimal MonteAnnuoF { get; set; }          

    }
    /// <summary>
    /// Adds an Accessorie pair to the DatiBiennali27 columns; it is a separate class, not a
    /// subclass.
    /// </summary>
    public class DatiBiennali28
    {
        public string CCNL { get; set; }
        public string Contratto { get; set; }
        public string Livello { get; set; }
        public string Qualifica { get; set; }
        public int Disabile { get; set; }
        public decimal MonteAnnuoMF { get; set; }
        public decimal MonteAnnuoF { get; set; }
        public decimal AccessorieMF { get; set; }
        public decimal AccessorieF { get; set; }
        

    }
    /// <summary>
    /// Decimal counterpart of DatiBiennali24, keeping Codice and Descrizione in front.
    /// </summary>
    public class DatiBiennali281
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public decimal DirigentiMF { get; set; }
        public decimal DirigentiF { get; set; }        
        public decimal QuadriMF { get; set; }
        public decimal QuadriF { get; set; }
        public decimal ImpiegatiMF { get; set; }
        public decimal ImpiegatiF { get; set; }
        public decimal OperaiMF { get; set; }
        public decimal OperaiF { get; set; }
        public decimal TotaliMF { get; set; }
        public decimal TotaliF { get; set; }
        public decimal DisabiliMF { get; set; }
        public decimal DisabiliF { get; set; }


    }
}
