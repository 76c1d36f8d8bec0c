#!/bin/bash
# Starts a local mumble-server (murmurd) on the system D-Bus and an SSH server on 127.0.0.1:2222
# with an ordinary account, so the program has a real server to manage. Safe to run twice.
set -e
DIR=${MURMUR_LOCAL_DIR:-/var/tmp/murmur-local}
SSH_PORT=2222
SSH_USER=murmuradmin
SSH_PASS=murmuradmin

mkdir -p "$DIR"

# The system bus
if ! dbus-send --system --print-reply --dest=org.freedesktop.DBus / org.freedesktop.DBus.ListNames >/dev/null 2>&1; then
    rm -f /run/dbus/pid
    mkdir -p /run/dbus
    dbus-daemon --system --fork
fi

# murmurd, with its own ini and database
if ! dbus-send --system --print-reply --dest=net.sourceforge.mumble.murmur / org.freedesktop.DBus.Introspectable.Introspect >/dev/null 2>&1; then
    chown mumble-server "$DIR"
    cat > "$DIR/murmur.ini" <<INI
database=$DIR/murmur.sqlite
dbus=system
host=127.0.0.1
port=64738
uname=mumble-server
logfile=$DIR/murmur.log
pidfile=$DIR/murmur.pid
INI
    murmurd -ini "$DIR/murmur.ini"
    for i in $(seq 1 50); do
        grep -q "DBus registration succeeded" "$DIR/murmur.log" 2>/dev/null && break
        sleep 0.2
    done
    grep -q "DBus registration succeeded" "$DIR/murmur.log"
fi

# An ordinary account, and sshd on loopback with password login
id "$SSH_USER" >/dev/null 2>&1 || useradd -m -s /bin/bash "$SSH_USER"
echo "$SSH_USER:$SSH_PASS" | chpasswd
if ! { [ -f "$DIR/sshd.pid" ] && kill -0 "$(cat "$DIR/sshd.pid")" 2>/dev/null; }; then
    ssh-keygen -A
    mkdir -p /run/sshd
    /usr/sbin/sshd -p $SSH_PORT -o ListenAddress=127.0.0.1 -o PasswordAuthentication=yes -o PidFile="$DIR/sshd.pid"
    sleep 0.5
fi

# plink asks once whether to cache the host key: answer it for the user who runs this
echo y | plink -ssh -P $SSH_PORT -pw "$SSH_PASS" "$SSH_USER@127.0.0.1" exit >/dev/null 2>&1 || true
plink -batch -ssh -P $SSH_PORT -pw "$SSH_PASS" "$SSH_USER@127.0.0.1" true

echo "Local server ready. In the program type:"
echo "  Server Address: 127.0.0.1   Server SSH Port: $SSH_PORT"
echo "  Server SSH Username: $SSH_USER   SSH password: $SSH_PASS"
