using System.Collections.Specialized;
using DalveRia.Utilities;
using Xunit;

namespace CsTests
{
    public class UrlUtilityTests
    {
        [Fact]
        public void BuildWithParameter_AppendsEncodedPairs()
        {
            var parameters = new NameValueCollection { { "office", "1234 567" }, { "page", "2" } };

            Assert.Equal("api/list?office=1234+567&page=2", UrlUtility.BuildWithParameter("api/list", parameters));
            Assert.Equal("api/list", UrlUtility.BuildWithParameter("api/list", new NameValueCollection()));
        }
    }
}
