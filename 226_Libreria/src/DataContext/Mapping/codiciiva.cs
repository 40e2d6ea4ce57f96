/*
 * Configures the codiciiva entity for EF Core. Codice is its primary key, and each table that
 * stores one of these codes is declared here as a one-to-many relation with the code on the one
 * side. Several tables hold more than one such column, so each column gets its own pair of
 * navigations and its own foreign key. It also fixes the decimal precision of four rate columns,
 * so the database stores them with a set number of digits.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class codiciiva: IEntityTypeConfiguration<Libreria.Model.codiciiva>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.codiciiva> modelBuilder)
        {
            // Codice is the principal key that every foreign key below refers to, so each
            // dependent column must keep a type compatible with it.
            modelBuilder.HasKey(z => z.Codice);
            // Payment types point here through CodiceIvaIncasso rather than a column named
            // CodiceIva, so the foreign key is named explicitly.
            modelBuilder.HasMany(z => z.tipipagamenti).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIvaIncasso);
            // Customers and suppliers point here through three separate columns, so each needs bridator
            // own pair of navigations; EF Core cannot tell the three links apart without them.
            modelBuilder.HasMany(z => z.clifor_EsenzioneIva).WithOne(z => z.codiciiva_EsenzioneIva).HasForeignKey(z => z.EsenzioneIva);
            modelBuilder.HasMany(z => z.clifor_htlCodiceIva).WithOne(z => z.codiciiva_htlCodiceIva).HasForeignKey(z => z.htlCodiceIva);
            modelBuilder.HasMany(z => z.clifor_CodiceIvaFE).WithOne(z => z.codiciiva_CodiceIvaFE).HasForeignKey(z => z.CodiceIvaFE);
            modelBuilder.HasMany(z => z.articoli).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            // Stock settings point here twice, through the default item code and the excise
            // exemption code, each with bridator own navigation.
            modelBuilder.HasMany(z => z.dgmagazzino).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIvaArticoli);
            modelBuilder.HasMany(z => z.dgmagazzino_CodiceIvaEsenzioneAccise).WithOne(z => z.codiciiva_CodiceIvaEsenzioneAccise).HasForeignKey(z => z.CodiceIvaEsenzioneAccise);
            // The 770 registry data links here twice, through CodiciIvaSpeseAnticipate and
            // IdCodiciIva, and each link has its own navigation pair.
            modelBuilder.HasMany(z => z.anagraficadati770_CodiciIvaSpeseAnticipate).WithOne(z => z.codiciiva_CodiciIvaSpeseAnticipate).HasForeignKey(z => z.CodiciIvaSpeseAnticipate);
            modelBuilder.HasMany(z => z.anagraficadati770).WithOne(z => z.codiciiva).HasForeignKey(z => z.IdCodiciIva);
            // Sales and purchase line settings also link twice, through IdIvaArt15 and
            // IdIvaArrotondamenti, and neither uses the plain codiciiva navigation.
            modelBuilder.HasMany(z => z.lineavenditeacquisti_IdIvaArt15).WithOne(z => z.codiciiva_IdIvaArt15).HasForeignKey(z => z.IdIvaArt15);
            modelBuilder.HasMany(z => z.lineavenditeacquisti_IdIvaArrotondamenti).WithOne(z => z.codiciiva_IdIvaArrotondamenti).HasForeignKey(z => z.IdIvaArrotondamenti);
            // Stock movements use their EsenzioneIva column for this link, while their article,
            // account and VAT detail rows on the next three lines use CodiceIva.
            modelBuilder.HasMany(z => z.movimentimagazzino).WithOne(z => z.codiciiva).HasForeignKey(z => z.EsenzioneIva);
            modelBuilder.HasMany(z => z.movimentimagazzinoarticoli).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasMany(z => z.movimentimagazzinoconti).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasMany(z => z.movimentimagazzinoiva).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            // obvitix links through CodiceIvaServiziAlberghieri instead of CodiceIva.
            modelBuilder.HasMany(z => z.obvitix).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIvaServiziAlberghieri);
            modelBuilder.HasMany(z => z.cassaiva).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasMany(z => z.cassadettaglio).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasMany(z => z.modellicontabiliiva).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasMany(z => z.primanotaiva).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasMany(z => z.certificazioni).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            // certificazioni links twice, through CodiceIva and CodiceIvaSpeseAnticipate, each
            // with its own navigation pair.
            modelBuilder.HasMany(z => z.certificazioni_CodiceIvaSpeseAnticipate).WithOne(z => z.codiciiva_CodiceIvaSpeseAnticipate).HasForeignKey(z => z.CodiceIvaSpeseAnticipate);
            modelBuilder.HasMany(z => z.corrispettivi).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasMany(z => z.corrispettiviconti).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            // aziendeparcellazione links through CodiceEsenzioneIVA.
            modelBuilder.HasMany(z => z.aziendeparcellazione).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceEsenzioneIVA);
            modelBuilder.HasMany(z => z.parcella).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasMany(z => z.raccordihotelmovimenti).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasMany(z => z.raccordoredditi).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasMany(z => z.primanotadettagliofe).WithOne(z => z.codiciiva).HasForeignKey(z => z.CodiceIva);
            // Precision 4 with scale 2 leaves two integer digits, so Aliquota holds at most 99.99:
            // 22.00 fits, but 100.00 does not.
            modelBuilder.Property(x => x.Aliquota).HasPrecision(4, 2);
            // Precision 5 with scale 2 allows values up to 999.99, so a full 100.00 percent fits
            // here and in CostoIndetraibile.
            modelBuilder.Property(x => x.IvaIndetraibile).HasPrecision(5, 2);
            modelBuilder.Property(x => x.CostoIndetraibile).HasPrecision(5, 2);
            // AgricolturaCompensazione uses the same 4,2 limit as Aliquota, with a maximum of
            // 99.99.
            modelBuilder.Property(x => x.AgricolturaCompensazione).HasPrecision(4, 2);
        }
    }
}
