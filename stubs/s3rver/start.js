// S3 stand-in: the npm package s3rver on 127.0.0.1 (started by stubs/start-s3.sh), with two things that S3 has and
// s3rver lacks: bodies sent as SigV4 streaming uploads ("aws-chunked", which the AWS SDK for .NET uses for
// PutObject/UploadPart) are decoded to their data before s3rver stores them, and AbortMultipartUpload
// (DELETE <key>?uploadId=<id>) drops the parts of an unfinished multipart upload.
// Usage: node start.js <port> <data folder> <bucket>...
const fs = require('fs');
const path = require('path');
const S3rver = require('s3rver');
const { Transform } = require('stream');

/** Turns "<hex size>;chunk-signature=<sig>\r\n<data>\r\n ... 0;chunk-signature=<sig>\r\n\r\n" into <data>... */
class AwsChunkedDecoder extends Transform {
  constructor() {
    super();
    this.buffer = Buffer.alloc(0);
    this.remaining = -1; // bytes of data left in the current chunk; -1 while reading a chunk header
  }
  _transform(piece, encoding, done) {
    this.buffer = Buffer.concat([this.buffer, piece]);
    for (;;) {
      if (this.remaining < 0) {
        const eol = this.buffer.indexOf('\r\n');
        if (eol < 0) break;
        this.remaining = parseInt(this.buffer.slice(0, eol).toString().split(';')[0], 16);
        this.buffer = this.buffer.slice(eol + 2);
      } else {
        if (this.buffer.length < this.remaining + 2) break;
        if (this.remaining > 0) this.push(this.buffer.slice(0, this.remaining));
        this.buffer = this.buffer.slice(this.remaining + 2);
        this.remaining = -1;
      }
    }
    done();
  }
}

const [port, directory, ...buckets] = process.argv.slice(2);
const server = new S3rver({
  address: '127.0.0.1',
  port: Number(port),
  directory,
  vhostBuckets: false,
  configureBuckets: buckets.map((name) => ({ name, configs: [] })),
});
server.middleware.unshift(async (ctx, next) => {
  if (ctx.get('x-amz-content-sha256') === 'STREAMING-AWS4-HMAC-SHA256-PAYLOAD') {
    const original = ctx.req;
    const decoded = original.pipe(new AwsChunkedDecoder());
    decoded.headers = original.headers;
    decoded.baseUrl = original.baseUrl;
    ctx.req = decoded;
  }
  await next();
});
server.middleware.unshift(async (ctx, next) => {
  if (ctx.method !== 'DELETE' || ctx.query.uploadId === undefined) return next();
  const bucket = decodeURIComponent(ctx.path.split('/')[1]);
  const parts = path.join(directory, bucket, '._S3rver_uploads', path.basename(ctx.query.uploadId));
  if (!fs.existsSync(parts)) {
    ctx.status = 404;
    ctx.type = 'application/xml';
    ctx.body = '<?xml version="1.0" encoding="UTF-8"?>\n<Error><Code>NoSuchUpload</Code>' +
      '<Message>The specified upload does not exist.</Message></Error>';
    return undefined;
  }
  fs.rmSync(parts, { recursive: true, force: true });
  ctx.status = 204;
  return undefined;
});
server.run((err, address) => {
  if (err) throw err;
  console.log(`S3rver listening on ${address.address}:${address.port}`);
});
