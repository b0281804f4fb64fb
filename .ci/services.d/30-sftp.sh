#!/usr/bin/env bash
# SuperVision's SFTP server on this machine: Debian's openssh-server on 127.0.0.1:2222, a local account
# "supervision" (password "supervision") jailed in /srv/supervision with the folders /outgoing (files SuperVision
# drops for us: the input folder) and /incoming (roster uploads). /tmp/sftp-hostkey holds its host key fingerprint.
set -e
id supervision >/dev/null 2>&1 || useradd -M -d / -s /usr/sbin/nologin supervision
echo 'supervision:supervision' | chpasswd
mkdir -p /srv/supervision/outgoing /srv/supervision/incoming /run/sshd
chown root:root /srv/supervision && chmod 755 /srv/supervision
chown supervision:supervision /srv/supervision/outgoing /srv/supervision/incoming
[ -f /etc/ssh/ssh_host_ed25519_key ] || ssh-keygen -A >/dev/null
# the MD5 fingerprint of the host key the server shows (ed25519), for SuperVision's SftpHostKeyFingerprint setting
ssh-keygen -l -E md5 -f /etc/ssh/ssh_host_ed25519_key.pub | awk '{print substr($2, 5)}' > /tmp/sftp-hostkey
cat > /tmp/sftp-sshd_config <<CFG
Port 2222
ListenAddress 127.0.0.1
HostKey /etc/ssh/ssh_host_ed25519_key
HostKey /etc/ssh/ssh_host_rsa_key
PidFile /tmp/sftp-sshd.pid
PasswordAuthentication yes
KbdInteractiveAuthentication no
UsePAM no
AllowUsers supervision
Subsystem sftp internal-sftp
Match User supervision
    ChrootDirectory /srv/supervision
    ForceCommand internal-sftp
    AllowTcpForwarding no
CFG
if ! (exec 3<>/dev/tcp/127.0.0.1/2222) 2>/dev/null; then
  setsid nohup /usr/sbin/sshd -f /tmp/sftp-sshd_config -E /tmp/sftp-sshd.log </dev/null >/dev/null 2>&1 &
fi
for i in $(seq 1 50); do (exec 3<>/dev/tcp/127.0.0.1/2222) 2>/dev/null && exit 0; sleep 0.2; done
echo "sftp on 2222 did not answer" >&2; exit 1
