using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps the df detail record, linked to bridator report and to a customer or supplier.
    /// </summary>
    public class spesometrodf : IEntityTypeConfiguration<Model.spesometrodf>
    {
        public void Configure(EntityTypeBuilder<Model.spesometrodf> modelBuilder)
        {
            modelBuilder.HasOne(z => z.spesometro)
                .WithMany(z => z.spesometrodf)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder.HasOne(z => z.clifor)
                .WithMany(z => z.spesometrodf)
                .HasForeignKey(z => z.IdClifor);

            // Scale 0 keeps whole units only, at most eleven digits.
            modelBuilder.Property(x => x.Importo).HasPrecision(11, 0);
        }
    }

}
