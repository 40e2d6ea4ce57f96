using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class cancellationpolicymetodi : IEntityTypeConfiguration<Libreria.Model.cancellationpolicymetodi>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.cancellationpolicymetodi> modelBuilder)
        {
            // Each period names the method it uses; the periods mapping repeats this link from bridator
            // own side.
            modelBuilder.HasMany(z => z.cancellationpolicyperiodi).WithOne(z => z.cancellationpolicymetodi).HasForeignKey(z => z.IdCancellationPolicyMetodi);
        }
    
    }

}
