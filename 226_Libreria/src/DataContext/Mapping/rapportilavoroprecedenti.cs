/*
 * Maps earlier-employment rows that hold the fiscal amounts of prior jobs. Besides two one-to-many
 * links, it sets the decimal size of each amount column. Both parent entities expose a
 * rapportilavoroprecedenti collection, so a row is listed under its company and under its person.
 */
namespace Libreria.DataContext.Mapping
{
    using Microsoft.EntityFrameworkCore.Metadata.Builders;
    using Libreria.Model;

    /// <summary>
    /// Earlier jobs are linked to both a company and a person record, each by bridator own foreign key.
    /// </summary>
    public class rapportilavoroprecedenti : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.rapportilavoroprecedenti>
    {
        
        public void Configure(EntityTypeBuilder<Libreria.Model.rapportilavoroprecedenti> modelBuilder)
        {
            // Company side: IdAzienda references aziende.
            modelBuilder.HasOne(z => z.aziende)
                            .WithMany(z => z.rapportilavoroprecedenti)
                            .HasForeignKey(z => z.IdAzienda);

            // Person side: IdAnagrafica references anagrafica, and this link is configured
            // separately from the company one.
            modelBuilder.HasOne(z => z.anagrafica)
                            .WithMany(z => z.rapportilavoroprecedenti)
                            .HasForeignKey(z => z.IdAnagrafica);

            // Precision varies by column: (8, 2) reaches 999999.99, while the (6, 2) columns below
            // stop at 9999.99.
            modelBuilder.Property(x => x.ImponibileFiscale).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenutaOrdinaria).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenutaRegionale).HasPrecision(6, 2);
            modelBuilder.Property(x => x.RitenutaComunale).HasPrecision(6, 2);
            modelBuilder.Property(x => x.RitenutaComunaleAcconto).HasPrecision(6, 2);
            modelBuilder.Property(x => x.ImponibilePremi).HasPrecision(6, 2);
            // RitenutaPremi is the narrowest column, at (5, 2), which allows up to 999.99.
            modelBuilder.Property(x => x.RitenutaPremi).HasPrecision(5, 2);
            modelBuilder.Property(x => x.BonusDL662014).HasPrecision(6, 2);
            modelBuilder.Property(x => x.BonusDL32020).HasPrecision(6, 2);
            modelBuilder.Property(x => x.CompensoSportivo).HasPrecision(8, 2);
        }
    }
}
