/*
 * Provides an Entity Framework Core configuration for the layoutlistview model whose Configure
 * body is empty, so the entity gets nothing beyond what EF infers by default.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class layoutlistview : IEntityTypeConfiguration<Libreria.Model.layoutlistview>
    {
  



        #region Public Members
        public void Configure(EntityTypeBuilder<Libreria.Model.layoutlistview> modelBuilder)
        {
           
      
           
        }
        #endregion
    }
}
