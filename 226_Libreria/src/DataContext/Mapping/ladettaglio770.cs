/*
 * Maps the 770 detail entity for Entity Framework Core. Each detail row is linked to its
 * latestata770 header through IdTestata and to a soggettiestinti row through IdEstinto. Configure
 * then fixes the decimal precision and scale of the amount columns listed. EF calls Configure
 * while it builds the model, so changes here change the database schema that the model describes.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Microsoft.SqlServer.Server;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    public class ladettaglio770 : IEntityTypeConfiguration<Libreria.Model.ladettaglio770>

    {

        public void Configure(EntityTypeBuilder<Libreria.Model.ladettaglio770> modelBuilder)
        {
            // Ties each detail row to its header. The same relationship is declared again from the
            // header side in latestata770's configuration, with the same navigations and IdTestata
            // key. EF merges the two declarations, so editing one side means editing the other to
            // keep them consistent.
            modelBuilder.HasOne(z => z.latestata770).WithMany(z => z.ladettaglio770).HasForeignKey(z => z.IdTestata);
            // Links the detail row to a soggettiestinti row through IdEstinto. Under EF
            // conventions the link is optional only if IdEstinto is a nullable type in the model.
            modelBuilder.HasOne(z => z.soggettiestinti).WithMany(z => z.ladettaglio770).HasForeignKey(z => z.IdEstinto);


            // Precision 8 and scale 2 leave six digits before the decimal point, so these four
            // headline amounts go up to 999999.99. A value such as 1234567.00 does not fit the
            // column.
            modelBuilder.Property(x => x.AmmontareLordo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.SommeNonSoggette).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AltreNonSoggette).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Imponibile).HasPrecision(8, 2);

            // From here on, the withholdings, surcharges, contributions and per-debtor amounts use
            // precision 7 and scale 2. That is one digit fewer than the four amounts above, so
            // their ceiling is 99999.99.
            modelBuilder.Property(x => x.RitenuteAcconto).HasPrecision(7, 2);

            modelBuilder.Property(x => x.RitenuteImposta).HasPrecision(7, 2);

            modelBuilder.Property(x => x.RitenuteSospese).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleRegionaleAcconto).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleRegionaleImposta).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleRegionaleSospesa).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ImponibileAnniPrecedenti).HasPrecision(7, 2);

            modelBuilder.Property(x => x.RitenuteAnniPrecedenti).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ContributiSoggettoErogante).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ContributiPercipiente).HasPrecision(7, 2);

            modelBuilder.Property(x => x.SpeseRimborsate).HasPrecision(7, 2);

            modelBuilder.Property(x => x.RitenuteRimborsate).HasPrecision(7, 2);

            modelBuilder.Property(x => x.SommePreFallimento).HasPrecision(7, 2);

            modelBuilder.Property(x => x.SommeCuratore).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ImponibileAltro).HasPrecision(7, 2);

            modelBuilder.Property(x => x.RitenuteAccontoAltro).HasPrecision(7, 2);

            modelBuilder.Property(x => x.RitenuteImpostaAltro).HasPrecision(7, 2);

            modelBuilder.Property(x => x.RitenuteSospeseAltro).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleRegionaleAccontoAltro).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleRegionaleImpostaAltro).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleRegionaleSospesaAltro).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleComunaleAcconto).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleComunaleImposta).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleComunaleSospesa).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleComunaleAccontoAltro).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleComunaleImpostaAltro).HasPrecision(7, 2);

            modelBuilder.Property(x => x.AddizionaleComunaleSospesaAltro).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ContributiPrevidenzialiSoggetto).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ContributiPrevidenzialiPercipiente).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ImponibilePrevidenziale).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ContributiDovuti).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ContributiTrattenuti).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ContributiVersati).HasPrecision(7, 2);

            modelBuilder.Property(x => x.ImportoAltriContributi).HasPrecision(7, 2);

            // The groups numbered 1 and 2 repeat the same kinds of amounts for two separate
            // entries and are given identical precision.
            modelBuilder.Property(x => x.SommeDebitore1).HasPrecision(7, 2);

            modelBuilder.Property(x => x.RitenuteDebitore1).HasPrecision(7, 2);

            modelBuilder.Property(x => x.SommeDebitore2).HasPrecision(7, 2);

            modelBuilder.Property(x => x.RitenuteDebitore2).HasPrecision(7, 2);

            modelBuilder.Property(x => x.EsproprioSomme1).HasPrecision(7, 2);

            modelBuilder.Property(x => x.EsproprioRitenute1).HasPrecision(7, 2);

            modelBuilder.Property(x => x.InteressiSomme1).HasPrecision(7, 2);

            modelBuilder.Property(x => x.InteressiRitenute1).HasPrecision(7, 2);

            modelBuilder.Property(x => x.EsproprioSomme2).HasPrecision(7, 2);

            modelBuilder.Property(x => x.EsproprioRitenute2).HasPrecision(7, 2);

            modelBuilder.Property(x => x.InteressiSomme2).HasPrecision(7, 2);

            modelBuilder.Property(x => x.InteressiRitenute2).HasPrecision(7, 2);

            modelBuilder.Property(x => x.NonTassateDebitore1).HasPrecision(7, 2);

            modelBuilder.Property(x => x.NonTassateDebitore2).HasPrecision(7, 2);

            // SommeRestituite alone is widened to precision 9 and scale 2, which allows up to
            // 9999999.99. That is the largest range of any column configured here.
            modelBuilder.Property(x => x.SommeRestituite).HasPrecision(9, 2);
        }





    }
}
