/*
 * Configures anagraficadati770 for EF Core. Each row has one link to anagrafica and two separate
 * links to codiciiva, through IdCodiciIva and CodiciIvaSpeseAnticipate. Its primary key is taken
 * from the foreign key column, and the mapping sets the decimal sizes of its rate and amount
 * columns.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class anagraficadati770 : IEntityTypeConfiguration<Libreria.Model.anagraficadati770>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.anagraficadati770> modelBuilder)
        {
            modelBuilder
                .HasOne<Libreria.Model.anagrafica>(z => z.anagrafica)
                .WithMany(z => z.anagraficadati770)
                .HasForeignKey(z => z.IdAnagrafica);

            // The primary key is IdAnagrafica, the same column used as the foreign key above, so
            // each anagrafica can own at most one row here even though its navigation is a
            // collection.
            modelBuilder
                .HasKey(z => z.IdAnagrafica);

            modelBuilder
                .HasOne<Libreria.Model.codiciiva>(z => z.codiciiva)
                .WithMany(z => z.anagraficadati770)
                .HasForeignKey(z => z.IdCodiciIva);

            // A second relationship to the same table needs bridator own navigation pair, or EF Core
            // cannot tell the two foreign keys apart.
            modelBuilder
                .HasOne<Libreria.Model.codiciiva>(z => z.codiciiva_CodiciIvaSpeseAnticipate)
                .WithMany(z => z.anagraficadati770_CodiciIvaSpeseAnticipate)
                .HasForeignKey(z => z.CodiciIvaSpeseAnticipate);

            // Precision 4, scale 2 caps these columns at 99.99, while the precision 5 columns
            // reach 999.99.
            modelBuilder
                .Property(x => x.RitenutaAcconto)
                .HasPrecision(4, 2);
            modelBuilder
                .Property(x => x.BaseImponibile)
                .HasPrecision(5, 2);
            modelBuilder
                .Property(x => x.ContributoCassaPrevidenza)
                .HasPrecision(4, 2);
            modelBuilder
                .Property(x => x.Enasarco)
                .HasPrecision(4, 2);
            modelBuilder
                .Property(x => x.BaseImponibileEnasarco)
                .HasPrecision(5, 2);
            // Precision 7, scale 2 leaves five integer digits, so the largest storable value is
            // 99999.99.
            modelBuilder
                .Property(x => x.MassimaleEnasarco)
                .HasPrecision(7, 2);
            modelBuilder
                .Property(x => x.ContributoCassaPrevidenza02)
                .HasPrecision(4, 2);

        }
    }
}
