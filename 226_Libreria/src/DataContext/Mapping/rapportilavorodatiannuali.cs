/*
 * Configures how EF Core maps the yearly data entity. Each row is tied to one parent employment
 * record, and its amount and month-count columns get fixed decimal precision and scale. Configure
 * only declares metadata on the builder it receives. It reads and writes no rows and takes effect
 * when the model is built.
 */
namespace Libreria.DataContext.Mapping
{
    using Microsoft.EntityFrameworkCore.Metadata.Builders;
    using Libreria.Model;

    public class rapportilavorodatiannuali : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.rapportilavorodatiannuali>
    {
        
        public void Configure(EntityTypeBuilder<Libreria.Model.rapportilavorodatiannuali> modelBuilder)
        {
            // Each yearly row points to one rapportilavoro through IdRapportoLavoro, and that
            // parent lists its rows in its rapportilavorodatiannuali collection, which gives a
            // one-to-many link.
            modelBuilder.HasOne(z => z.rapportilavoro)
                            .WithMany(z => z.rapportilavorodatiannuali)
                            .HasForeignKey(z => z.IdRapportoLavoro);

            // HasPrecision(6, 2) allows six digits in total with two after the point, so the
            // largest value is 9999.99, and anything past two decimals is not kept.
            modelBuilder.Property(x => x.FerieResidue).HasPrecision(6, 2);
            modelBuilder.Property(x => x.PermessiResidui).HasPrecision(6, 2);
            // Amounts configured as (8, 2) reach 999999.99.
            modelBuilder.Property(x => x.ImponibileAnnoPrecedente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Imponibile2AnniPrecedenti).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AnticipiTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteAnticipiTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccontiTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteAccontiTfr).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoAzienda).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoFondi).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoTesoreria).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoSolidarieta).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RivalutazioniNetteAssoggettate).HasPrecision(8, 2);
            // Month counts keep three decimals so that fractions of a month fit: (6, 3) reaches
            // 999.999.
            modelBuilder.Property(x => x.MesiAnzianita2001TempoParziale).HasPrecision(6, 3);
            modelBuilder.Property(x => x.MesiAnzianita2001TempoParzialeUtili).HasPrecision(6, 3);
            modelBuilder.Property(x => x.AddizionaleRegionaleAnnoPrecedente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AddizionaleComunaleAnnoPrecedente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccontoAddizionaleComunale).HasPrecision(8, 2);
            // Unlike the other month fields, this one allows seven digits, reaching 9999.999.
            modelBuilder.Property(x => x.MesiQuattordicesima).HasPrecision(7, 3);
            modelBuilder.Property(x => x.RedditoEstero).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaEstero).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaSostitutivaAcconto).HasPrecision(6, 2);
            modelBuilder.Property(x => x.ImpostaSostitutivaSaldo).HasPrecision(6, 2);
            modelBuilder.Property(x => x.BonusDL32020AnnoPrecedente).HasPrecision(8, 2);
        }
    }
}
