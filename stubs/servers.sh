#!/bin/bash
# Stand-ins for the servers Szinkronizalas talks to, all on this machine (127.0.0.1):
#  - the maker's web servers zenmevex.example, updates.example, downloads.example
#    (HTTP on port 80, serving stubs/web: version.txt, Update.exe, ... go below
#    stubs/web/Szinkronizalas/),
#  - the maker's account and file-exchange server ftp.example (FTP on port 21,
#    user "zenmevex", password literally "<PASSWORD>", folder Szinkronizalas/),
#  - a user's own FTP and SFTP server: test account "szinkteszt" / "teszt123",
#    home /srv/szinkteszt, over FTP (port 21) and SFTP (sshd on port 22).
# The host names are pointed at 127.0.0.1 by lines added to /etc/hosts.
#
# Run as root. Idempotent: a second run starts nothing that already listens.
# Exits 0 when ports 21, 22 and 80 answer on 127.0.0.1; prints one line per service.
set -u

STUBS=$(cd "$(dirname "$(readlink -f "$0")")" && pwd)
WEB="$STUBS/web"
PY=/usr/bin/python3            # Debian's python: the one that has python3-pyftpdlib
TEST_USER=szinkteszt
TEST_PASS=teszt123
TEST_HOME=/srv/szinkteszt
MAKER_HOME=/srv/zenmevex
PASV=60000-60099
SSHD_CONFIG=/etc/ssh/sshd_config_szinkronizalas
SSHD_PID=/run/sshd_szinkronizalas.pid
FTP_LOG=/tmp/szinkronizalas-ftp.log
HTTP_LOG=/tmp/szinkronizalas-http.log

if [ "$(id -u)" != 0 ]; then
    echo "servers.sh: must run as root" >&2
    exit 1
fi

# True when something accepts connections on 127.0.0.1:$1.
listening() {
    timeout 2 bash -c "exec 3<>/dev/tcp/127.0.0.1/$1" 2>/dev/null
}

# --- packages ---------------------------------------------------------------
missing=()
for p in python3-pyftpdlib openssh-server p7zip-full; do
    dpkg-query -W -f='${Status}' "$p" 2>/dev/null | grep -q "install ok installed" \
        || missing+=("$p")
done
if [ ${#missing[@]} -gt 0 ]; then
    echo "installing: ${missing[*]}"
    export DEBIAN_FRONTEND=noninteractive
    apt-get update -qq >/dev/null && apt-get install -y -qq "${missing[@]}" >/dev/null \
        || { echo "servers.sh: apt-get install ${missing[*]} failed" >&2; exit 1; }
fi

# --- /etc/hosts -------------------------------------------------------------
for h in ftp.example zenmevex.example updates.example downloads.example; do
    grep -Eq "^[[:space:]]*127\.0\.0\.1[[:space:]]+([^#]*[[:space:]])?$h([[:space:]]|\$)" /etc/hosts \
        || echo "127.0.0.1 $h" >> /etc/hosts
done
echo "hosts: ftp.example zenmevex.example updates.example downloads.example -> 127.0.0.1 (/etc/hosts)"

# --- folders and the test account -------------------------------------------
mkdir -p "$WEB" "$MAKER_HOME/Szinkronizalas"
if ! id "$TEST_USER" >/dev/null 2>&1; then
    useradd -d "$TEST_HOME" -M -s /bin/bash "$TEST_USER"
fi
echo "$TEST_USER:$TEST_PASS" | chpasswd
mkdir -p "$TEST_HOME"
chown "$TEST_USER:" "$TEST_HOME"
chmod 755 "$TEST_HOME"

# --- SFTP: sshd on 127.0.0.1:22 ---------------------------------------------
if listening 22; then
    sftp_state="already listening"
else
    ssh-keygen -A >/dev/null
    mkdir -p /run/sshd
    chmod 755 /run/sshd
    cat > "$SSHD_CONFIG" <<EOF
# Written by Szinkronizalas stubs/servers.sh: SFTP test server on 127.0.0.1:22.
Port 22
ListenAddress 127.0.0.1
HostKey /etc/ssh/ssh_host_rsa_key
HostKey /etc/ssh/ssh_host_ecdsa_key
HostKey /etc/ssh/ssh_host_ed25519_key
PidFile $SSHD_PID
PermitRootLogin no
PasswordAuthentication yes
KbdInteractiveAuthentication no
PubkeyAuthentication yes
UsePAM no
X11Forwarding no
PrintMotd no
Subsystem sftp internal-sftp
EOF
    if ! /usr/sbin/sshd -t -f "$SSHD_CONFIG"; then
        echo "servers.sh: sshd config $SSHD_CONFIG rejected" >&2
        exit 1
    fi
    /usr/sbin/sshd -f "$SSHD_CONFIG" -E /tmp/szinkronizalas-sshd.log
    sftp_state="started"
fi

# --- FTP on 127.0.0.1:21 ----------------------------------------------------
if listening 21; then
    ftp_state="already listening"
else
    nohup setsid "$PY" "$STUBS/ftpserver.py" --host 127.0.0.1 --port 21 --passive "$PASV" \
        --test-home "$TEST_HOME" --maker-home "$MAKER_HOME" \
        >>"$FTP_LOG" 2>&1 </dev/null &
    ftp_state="started"
fi

# --- HTTP on 127.0.0.1:80 ---------------------------------------------------
# Below stubs/web/Szinkronizalas/: version.txt and Szinkronizalas.lnk are kept there; 7za.exe is
# Debian's 7za; Update.exe (the updater's stand-in) is built from stubs/Update.
ln -sf /usr/bin/7za "$WEB/Szinkronizalas/7za.exe"
if [ "$STUBS/Update/Update.vb" -nt "$WEB/Szinkronizalas/Update.exe" ]; then
    dotnet build "$STUBS/Update" -v q -nologo >/dev/null \
        && cp "$STUBS/Update/bin/Debug/net48/Update.exe" "$WEB/Szinkronizalas/Update.exe" \
        || { echo "servers.sh: building stubs/Update failed" >&2; exit 1; }
fi
if listening 80; then
    http_state="already listening"
else
    nohup setsid "$PY" -m http.server 80 --bind 127.0.0.1 --directory "$WEB" \
        >>"$HTTP_LOG" 2>&1 </dev/null &
    http_state="started"
fi

# --- wait until all answer (about 10 s) --------------------------------------
deadline=$((SECONDS + 10))
while :; do
    down=()
    for port in 22 21 80; do
        listening "$port" || down+=("$port")
    done
    [ ${#down[@]} -eq 0 ] && break
    [ "$SECONDS" -ge "$deadline" ] && break
    sleep 0.5
done
for port in ${down[@]+"${down[@]}"}; do
    echo "servers.sh: nothing answers on 127.0.0.1:$port" >&2
done

echo "sftp: 127.0.0.1:22 ($sftp_state) user $TEST_USER/$TEST_PASS home $TEST_HOME, config $SSHD_CONFIG"
echo "ftp: 127.0.0.1:21 ($ftp_state) users $TEST_USER/$TEST_PASS -> $TEST_HOME, zenmevex/<PASSWORD> -> $MAKER_HOME (Szinkronizalas/), passive $PASV, log $FTP_LOG"
echo "http: 127.0.0.1:80 ($http_state) serving $WEB, log $HTTP_LOG"
[ ${#down[@]} -eq 0 ] || exit 1
exit 0
