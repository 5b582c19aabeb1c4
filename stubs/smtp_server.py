"""Stand-in for the mail service that Form2 sends its questions through (smtp.gmail.com).

A small SMTP server on 127.0.0.1:2525: STARTTLS with a self-signed certificate for localhost made at
start and trusted by Mono through cert-sync, AUTH LOGIN or PLAIN as SMTP_USERNAME / SMTP_PASSWORD, and
every message it accepts stored as one .eml file in outbox/ at the project's root.

    /usr/bin/python3 stubs/smtp_server.py              serves until stopped
    /usr/bin/python3 stubs/smtp_server.py COMMAND...   runs COMMAND with SMTP_HOST, SMTP_PORT
                                                        and SMTP_OUTBOX set, then stops
"""
import os, ssl, subprocess, sys, tempfile, threading, uuid

from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult

PORT = 2525
OUTBOX = os.path.abspath(os.path.join(os.path.dirname(__file__), '..', 'outbox'))


class Outbox:
    async def handle_DATA(self, server, session, envelope):
        os.makedirs(OUTBOX, exist_ok=True)
        with open(os.path.join(OUTBOX, uuid.uuid4().hex + '.eml'), 'wb') as f:
            f.write(envelope.original_content)
        return '250 OK'


def authenticate(server, session, envelope, mechanism, auth_data):
    ok = (auth_data.login, auth_data.password) == (b'SMTP_USERNAME', b'SMTP_PASSWORD')
    return AuthResult(success=ok, handled=False)


def tls_context():
    folder = tempfile.mkdtemp()
    cert, key = os.path.join(folder, 'cert.pem'), os.path.join(folder, 'key.pem')
    # cert-sync files certificates by subject hash: a new subject each start keeps it from deleting
    # the new certificate as the old one of that name.
    subprocess.run(['openssl', 'req', '-x509', '-newkey', 'rsa:2048', '-nodes', '-days', '1',
                    '-subj', f'/O=SMTP stand-in {uuid.uuid4().hex}/CN=localhost', '-addext', 'subjectAltName=DNS:localhost',
                    '-keyout', key, '-out', cert], check=True, capture_output=True)
    subprocess.run(['cert-sync', '--quiet', '--user', cert], check=True, capture_output=True)
    context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
    context.load_cert_chain(cert, key)
    # Mono's TLS client finds no cipher in common with Debian's OpenSSL above this level.
    context.set_ciphers('DEFAULT:@SECLEVEL=0')
    return context


controller = Controller(Outbox(), hostname='127.0.0.1', port=PORT, tls_context=tls_context(),
                        require_starttls=True, auth_required=True, authenticator=authenticate)
controller.start()
print(f'SMTP stand-in on 127.0.0.1:{PORT}, outbox {OUTBOX}', file=sys.stderr)
try:
    if len(sys.argv) > 1:
        env = dict(os.environ, SMTP_HOST='localhost', SMTP_PORT=str(PORT), SMTP_OUTBOX=OUTBOX)
        sys.exit(subprocess.run(sys.argv[1:], env=env).returncode)
    threading.Event().wait()
except KeyboardInterrupt:
    pass
finally:
    controller.stop()
