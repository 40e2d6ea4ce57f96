/*
 * Links each additional-info row to one rapportilavorovarianti row through
 * IdRapportiLavoroVarianti and gives its Importo column a fixed decimal size.
 */
namespace Libreria.DataContext.Mapping
{
    using Microsoft.EntityFrameworkCore.Metadata.Builders;
    using Libreria.Model;

    public class rapportilavoroinfoagg : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.rapportilavoroinfoagg>
    {
        
        public void Configure(EntityTypeBuilder<Libreria.Model.rapportilavoroinfoagg> modelBuilder)
        {
            modelBuilder.HasOne(z => z.rapportilavorovarianti)
                            .WithMany(z => z.rapportilavoroinfoagg)
                            .HasForeignKey(z => z.IdRapportiLavoroVarianti);

            // At (8, 2), Importo holds at most 999999.99, with two decimals.
            modelBuilder.Property(x => x.Importo).HasPrecision(8, 2);
        }
    }
}
