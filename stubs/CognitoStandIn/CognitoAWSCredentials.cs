// Stand-in for Amazon.CognitoIdentity.CognitoAWSCredentials (package AWSSDK.CognitoIdentity, not served here).
// The real class trades an identity pool for temporary AWS keys; here the keys are those of the S3 stand-in
// (s3rver, started by stubs/start-s3.sh): its defaults, or the appSettings CognitoStandIn.AccessKey /
// CognitoStandIn.SecretKey of the program's .config.
using System.Configuration;
using Amazon;
using Amazon.Runtime;

namespace Amazon.CognitoIdentity
{
    public class CognitoAWSCredentials : AWSCredentials
    {
        private readonly ImmutableCredentials credentials;

        public string IdentityPoolId { get; }
        public RegionEndpoint Region { get; }

        public CognitoAWSCredentials(string identityPoolId, RegionEndpoint region)
        {
            IdentityPoolId = identityPoolId;
            Region = region;
            credentials = new ImmutableCredentials(
                ConfigurationManager.AppSettings["CognitoStandIn.AccessKey"] ?? "S3RVER",
                ConfigurationManager.AppSettings["CognitoStandIn.SecretKey"] ?? "S3RVER",
                null);
        }

        public override ImmutableCredentials GetCredentials() => credentials.Copy();
    }
}
