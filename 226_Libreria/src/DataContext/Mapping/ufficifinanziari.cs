/*
 * This configuration adds nothing, so EF Core conventions alone set the keys, columns and
 * relationships of ufficifinanziari.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public  class ufficifinanziari : IEntityTypeConfiguration<Libreria.Model.ufficifinanziari>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.ufficifinanziari> modelBuilder)
        {
            
        }
    }
}
