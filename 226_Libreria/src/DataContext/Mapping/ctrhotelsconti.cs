using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures the contract-season discount entity; the class shares bridator name with the model
    /// type, so the model is referred to as Model.ctrhotelsconti.
    /// </summary>
    public class ctrhotelsconti : IEntityTypeConfiguration<Model.ctrhotelsconti>
    {

        public void Configure(EntityTypeBuilder<Model.ctrhotelsconti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ctrhotelstagioni)
               .WithMany(z => z.ctrhotelsconti)
               .HasForeignKey(z => z.IdCtrHotelStagioni);

            modelBuilder.HasOne(z => z.scontisupplementi)
               .WithMany(z => z.ctrhotelsconti)
               .HasForeignKey(z => z.IdScontiSupplementi);

            // Precision 5, scale 2 allows at most 999.99; a larger discount or supplement value
            // will not fit the column.
            modelBuilder.Property(x => x.Valore).HasPrecision(5, 2);

        }
    }
}
