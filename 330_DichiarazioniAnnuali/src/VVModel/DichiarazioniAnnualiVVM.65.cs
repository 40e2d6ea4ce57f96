/*
 * Moves through and creates the rows and documents of the current annual return, and prints the
 * CUD/CU form. Row and document navigation picks the next higher Rigo or Progressivo. New entries
 * are numbered from existing rows or counts. Printing picks a form year from the available PDF
 * templates and passes it to a printer for that year.
 */
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        private void RigoSuccessivo()
        {
            int rigoattuale = DettaglioCorrente.Rigo;
            // Picks the smallest Rigo above the current one; First throws if the current row is
            // already the last.
            DettaglioCorrente = Dettagli770.Where(x => x.Rigo > rigoattuale).OrderBy(x => x.Rigo).First();
        }
        private void ProgressivoSuccessivo()
        {
            int prgattuale = TestataCorrente.Progressivo;
            var s = ListaCud.Where(x => x.Progressivo > prgattuale).OrderBy(x => x.Progressivo).First();
            // The next document is opened through VediDocumento rather than assigned directly.
            VediDocumento(s);
        }
        private void NuovoRigo()
        {
            DettaglioCorrente = new Lddettaglio770();
            DettaglioCorrente.IdTestata = TestataCorrente.Id;
            // Numbering continues from the highest Rigo, so rows 1, 2 and 5 give a new row 6; Max
            // throws if Dettagli770 is empty.
            DettaglioCorrente.Rigo = (short)(Dettagli770.Max(x => x.Rigo) + 1);
            Dettagli770.Add(DettaglioCorrente);
            // The count already includes the row just added, so a fourth row reads "RIGO n DI 4".
            DescrizioneRigo = "RIGO " + dettagliocorrente.Rigo + " DI " + Dettagli770.Count;
        }
        private void NuovoRigoSY()
        {
            // The current SY entry is saved before it is replaced, otherwise bridator edits would be
            // lost.
            provider.AggiornaQuadroSY(QuadroSYCorrente);
            QuadroSYCorrente = new Quadrosy();
            QuadroSYCorrente.IdAzienda = (short)AziendaCorrente.Id;
            QuadroSYCorrente.Anno = AnnoRedditi;
            // The new entry is numbered as the one after the TotQuadriSY entries.
            QuadroSYCorrente.Progressivo = TotQuadriSY + 1;
        }
        private void InsertSyEstero()
        {

            QuadroSyEsteroCorrente = new Quadrosyesteri();
            QuadroSyEsteroCorrente.IdAzienda = (short)AziendaCorrente.Id;
            QuadroSyEsteroCorrente.Anno = AnnoRedditi;
            QuadroSyEsteroCorrente.Progressivo = provider.GetProgressivoSYEstero(AziendaCorrente.Id, AnnoRedditi);
            NuovoSyEstero = true;
        }
        private void StampaCud()
        {
            var AnnoDaStampare = AnnoModello;
            // Past income years look for the CUD template name, the current year for the CU one.
            if (AnnoRedditi < AnnoAttuale)
            {
                if (!ClonePdf.ExistsPdf("CUD" + AnnoModello))
                {
                    MessageBox.Show("Il modello CUD " + AnnoModello + " non è ancora disponibile, i dati verranno stampati sul modello " + (AnnoModello - 1));
                    // Falls back one year: with AnnoModello 2016 and no CU2016 template, the 2015
                    // layout is printed through StampaCU2015.
                    AnnoDaStampare--;
                }
            }
            else
            {
                if (!ClonePdf.ExistsPdf("CU" + AnnoModello))
                {
                    MessageBox.Show("Il modello CU " + AnnoModello + " non è ancora disponibile, i dati verranno stampati sul modello " + (AnnoModello - 1));
                    AnnoDaStampare--;
                }
            }

            // Years other than 2013, 2014 and 2015 match no case, so nothing is printed.
            switch (AnnoDaStampare)
            {
                case 2013:
                    StampaCud2013(AnnoDaStampare);
                    break;
                case 2014:
                    StampaCud2014(AnnoDaStampare);
                    break;
                case 2015:
                    StampaCU2015(AnnoDaStampare);
                    break;

            }
        }
    }

}
