#!/usr/bin/env python3
"""Stand-in for the provider's web API (AppSettings.APILocationUrl), for the client's own tests and
runs on this machine. The client reaches it as its HTTP proxy (http_proxy), so the address in the
code stays; it binds to loopback only. Accounts, servers and the latest version come from
data.json beside this file. Credentials arrive encrypted with the client's Crypto scheme (base64
of a 16-byte IV and AES-256-CBC cipher text) and are decrypted with Debian's openssl.

Usage: webapi.py PORT UPLOAD_DIR
"""
import base64, hashlib, io, json, os, subprocess, sys, tempfile, time, zipfile
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import parse_qs, urlsplit

HERE = os.path.dirname(os.path.abspath(__file__))
KEY = hashlib.sha256(b'ElneVo.Me client credentials').hexdigest()
TUNNEL = os.path.join(tempfile.gettempdir(), 'elnevo-tunnel')


def data():
    with open(os.path.join(HERE, 'data.json')) as f:
        return json.load(f)


def decrypt(value):
    raw = base64.b64decode(value)
    out = subprocess.run(['openssl', 'enc', '-d', '-aes-256-cbc', '-K', KEY, '-iv', raw[:16].hex()],
                         input=raw[16:], capture_output=True, check=True).stdout
    return out.decode('utf-8')


def account(query):
    try:
        username, password = decrypt(query['938c8374'][0]), decrypt(query['938x2387'][0])
    except (KeyError, ValueError, subprocess.CalledProcessError):
        return None
    return next((a for a in data()['accounts'] if a['username'] == username and a['password'] == password), None)


def key_zip(user):
    """A zip with <user>.crt, <user>.key (RSA, encrypted with the account's key password) and default.ovpn."""
    buffer = io.BytesIO()
    with zipfile.ZipFile(buffer, 'w') as archive:
        if user.get('hasKey', True):
            env = dict(os.environ, KEYPASS=user.get('keyPassword', user['password']))
            key = subprocess.run(['openssl', 'genrsa', '-aes256', '-passout', 'env:KEYPASS', '2048'],
                                 env=env, capture_output=True, check=True).stdout
            with tempfile.NamedTemporaryFile() as keyfile:
                keyfile.write(key)
                keyfile.flush()
                crt = subprocess.run(['openssl', 'req', '-new', '-x509', '-days', '365', '-subj', '/CN=' + user['username'],
                                      '-key', keyfile.name, '-passin', 'env:KEYPASS'],
                                     env=env, capture_output=True, check=True).stdout
            archive.writestr(user['username'] + '.key', key)
            archive.writestr(user['username'] + '.crt', crt)
            archive.writestr('default.ovpn', 'client\ndev tap\nnobind\npersist-key\nverb 3\n')
    return buffer.getvalue()


def geo():
    """The country of the server the OpenVPN stand-in holds a tunnel to, or the unprotected answer."""
    info = data()
    try:
        with open(TUNNEL) as f:
            pid, remote = f.read().split()
        os.kill(int(pid), 0)
        server = next(s for s in info['servers'] if s['address'] == remote)
        return '|'.join([remote, server['code'], server['name'], 'True'])
    except (OSError, ValueError, StopIteration):
        home = info['unprotected']
        return '|'.join([home['ip'], home['code'], home['country'], 'False'])


class Api(BaseHTTPRequestHandler):
    def answer(self, body, status=200):
        body = body if isinstance(body, bytes) else body.encode('utf-8')
        self.send_response(status)
        self.send_header('Content-Length', str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def do_GET(self):
        url = urlsplit(self.path)
        name, query = url.path.rsplit('/', 1)[-1], parse_qs(url.query)
        if name == 'version.txt':
            return self.answer(data()['version'])
        if name == 'geo.php':
            return self.answer(geo())
        user = account(query)
        if name == 'authenticateUser.php':
            return self.answer('True' if user else 'False')
        if name == 'accountInfo.php':
            return self.answer('%d|%d|%s' % (user['expiryDays'], user['lastPayment'], user['plan']) if user else 'False')
        if name == 'serverList.php':
            if not user:
                return self.answer('Forbidden', 403)
            return self.answer('<br/>'.join('%s|%s|%d|%s' % (s['name'], s['address'], s['port'], s['proto']) for s in data()['servers']))
        if name == 'key.php':
            return self.answer(key_zip(user) if user else b'', 200 if user else 403)
        self.answer('Not found', 404)

    def do_POST(self):
        if urlsplit(self.path).path.rsplit('/', 1)[-1] != 'upload.php':
            return self.answer('Not found', 404)
        form = parse_qs(self.rfile.read(int(self.headers['Content-Length'])).decode('utf-8'), keep_blank_values=True)
        username = decrypt(form['938c8374'][0])
        with open(os.path.join(UPLOADS, '%s-%d.log' % (username, time.time() * 1000)), 'w') as f:
            f.write(form['log'][0])
        self.answer('True')


if __name__ == '__main__':
    UPLOADS = sys.argv[2]
    os.makedirs(UPLOADS, exist_ok=True)
    ThreadingHTTPServer(('127.0.0.1', int(sys.argv[1])), Api).serve_forever()
