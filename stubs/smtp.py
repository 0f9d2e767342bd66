#!/usr/bin/python3
"""Stand-in du serveur de messagerie du support (pas le vrai serveur) : un serveur SMTP sur
localhost qui exige STARTTLS et n'accepte l'AUTH que pour le compte donné, puis range chaque
message accepté dans un maildir. Le travail SMTP est confié à aiosmtpd (python3-aiosmtpd).
Usage : /usr/bin/python3 stubs/smtp.py MAILDIR UTILISATEUR MOT_DE_PASSE PORT
Écrit « prêt » quand il écoute ; s'arrête sur SIGTERM ou Ctrl+C."""
import os, signal, ssl, subprocess, sys, tempfile, time
from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

maildir, user, password, port = sys.argv[1], sys.argv[2].encode(), sys.argv[3].encode(), int(sys.argv[4])

# Certificat autosigné hors du maildir, au sujet unique : cert-sync retire du magasin de Mono
# un ancien certificat de même sujet.
certdir = tempfile.mkdtemp()
cert, key = os.path.join(certdir, "cert.pem"), os.path.join(certdir, "key.pem")
subprocess.run(["openssl", "req", "-x509", "-newkey", "rsa:2048", "-nodes", "-days", "1",
                "-subj", f"/CN=localhost/O=stand-in {os.getpid()}-{time.time()}",
                "-addext", "subjectAltName=DNS:localhost", "-keyout", key, "-out", cert],
               check=True, capture_output=True)
subprocess.run(["cert-sync", "--user", cert], check=True, capture_output=True)

tls = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
tls.load_cert_chain(cert, key)
# Le client TLS de Mono ne signe qu'en SHA-1, refusé par OpenSSL au-dessus du niveau 0.
tls.set_ciphers("DEFAULT:@SECLEVEL=0")


def authenticate(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=auth_data.login == user and auth_data.password == password)


controller = Controller(Mailbox(maildir), hostname="localhost", port=port, tls_context=tls,
                        require_starttls=True, auth_required=True, authenticator=authenticate)
controller.start()
print("prêt", flush=True)
signal.signal(signal.SIGINT, signal.SIG_DFL)
signal.pause()
