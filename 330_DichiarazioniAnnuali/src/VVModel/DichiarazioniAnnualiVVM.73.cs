/*
 * Handles two parts of the annual-returns view model. One is a command that merges section data
 * after asking the user. The other prints the CU cover page and summary. The cover page clones a
 * named PDF template, writes text at fixed column and row positions, and appends the page to a
 * merge collection the caller supplies. The text comes from the cover data, the company's registry
 * data and its representative. The parameterless summary print forwards to a string overload.
 */
using Controlli;
using DichiarazioniAnnuali.Controllo;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Reporting.Dichiarazioni;
using DichiarazioniAnnuali.Reporting.Quadro580;
using DichiarazioniAnnuali.View;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Model;
using LibreriaPaghe.Model;
using LibreriaPDF;
using Main.Classi;
using Main.VVModel;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls.Primitives;
namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
#region Comandi
        internal void Accorpa(string quadro)
        {
            // The three-way answer sets the scope: Yes merges every section, No merges only the
            // section passed in, and Cancel returns without calling the provider.
            var rit=MessageBox.Show("Accorpo i dati di tutti i quadri?", InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNoCancel);
            if (rit == MessageBoxResult.Cancel) return;
            if (rit == MessageBoxResult.No)
            {
                // Passing the section code limits AccorpaST to that one section.
                provider.AccorpaST(AziendaCorrente.Id, AnnoRedditi,quadro);
            }
            else
            {
                // Null is passed in place of a section code when the user chose Yes, so the merge
                // is not limited to one section.
                provider.AccorpaST(AziendaCorrente.Id, AnnoRedditi,null);
            }
        }
#endregion
#region metodi
        /// <summary>
        /// stampa il frontespizio delle CU
        /// </summary>
        /// <param name="collezionepdf">la collezione pdf a cui aggiungerei la stampa</param>
        private void StampaFrontespizioCU2017(MergePdf collezionepdf,FrontespizioCU frontespizioCU, Aziende aziendadastampare )
        {
            // Each AggiuntiTesto call takes a column, a row and the text, so (42, 10) places the
            // company fiscal code on row 10.
            ClonePdf frontespizio = new("FRONTESPIZIOCU2017");
            frontespizio.AggiuntiTesto(42, 10,scrivalternato(aziendadastampare.CodiceFiscale,16));//codicefiscale
            //Impegno alla presentazione telematica
            if (frontespizioCU.swAnnullamento.GetValueOrDefault()) frontespizio.AggiuntiTesto(23, 13, "X");
            if (frontespizioCU.swSostituzione.GetValueOrDefault()) frontespizio.AggiuntiTesto(46, 13, "X");

            Libreria.Model.aziendecarichprinevani accs;
            // GetAnagraficaCarica also fills accs through the out parameter. Its Carica is read
            // only inside the non-null check on anagrafica below.
            Anagrafica anagrafica = provider.GetAnagraficaCarica(aziendadastampare.Id, out accs,annoredditi);
            AziendaStampa aziendastampaparametri = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id,annoredditi);
            //dati del soggetto
            frontespizio.AggiuntiTesto(16, 16, aziendastampaparametri.CodiceFiscale);
            // A natural person gets surname and given name at columns 16 and 45 on row 19. Any
            // other subject gets only the company name at column 16.
            if(GestioneAnagrafica.Varie.PersonaFisica(aziendastampaparametri.TipoSoggetto))
            {
                frontespizio.AggiuntiTesto(16, 19, aziendastampaparametri.Cognome);
                frontespizio.AggiuntiTesto(45, 19, aziendastampaparametri.Nome);
            }
            else
                frontespizio.AggiuntiTesto(16, 19, aziendastampaparametri.RagionprineVane);
            frontespizio.AggiuntiTesto(16, 22, aziendastampaparametri.Telefono);
            frontespizio.AggiuntiTesto(34, 22, aziendastampaparametri.Email);
            //dati del rappresentante
            if (anagrafica != null)
            {
                frontespizio.AggiuntiTesto(16, 25, anagrafica.CodiceFiscale);
                // The role printed next to the representative's fiscal code comes from accs,
                // filled by GetAnagraficaCarica above.
                frontespizio.AggiuntiTesto(44, 25, accs.Carica.ToString());
                frontespizio.AggiuntiTesto(16, 28, anagrafica.Cognome);
                frontespizio.AggiuntiTesto(46, 28, anagrafica.Nome);
            }
            // Row 31 holds the number of certifications and the swCT value, formatted by
            // formattavalore.
            frontespizio.AggiuntiTesto(20, 31, frontespizioCU.NumeroCertificazioni.ToString());
            frontespizio.AggiuntiTesto(32, 31, formattavalore(frontespizioCU.swCT));
            frontespizio.AggiuntiTesto(28, 34, frontespizioCU.CodiceFiscaleIntermediario);
            // The commitment to transmit and bridator date are optional and are printed only when set,
            // so empty fields stay blank on the form.
            if(frontespizioCU.ImpegnoATrasmettere!=null)
                frontespizio.AggiuntiTesto(69, 36, frontespizioCU.ImpegnoATrasmettere.ToString());
            if(frontespizioCU.DataImpegno!=null)
                frontespizio.AggiuntiTesto(23, 38, frontespizioCU.DataImpegno.Value.ToString("dd MM yyyy"));
            // The stream is taken only after every field is written, then appended to the caller's
            // collection.
            collezionepdf.AggiungiPdf(frontespizio.StreamPdf());
        }
        /// <summary>
        /// stampa la sintetica della CU
        /// </summary>
        /// <returns>i dati da inviare alla stampa</returns>
        private MergePdf StampaCUSintetica2017()
        {
            // The cast makes the call resolve to the overload taking a string, passing it null.
            return StampaCUSintetica2017((string)null);
        }
#endregion
    }
}
