#!/usr/bin/env bash
# Stand-ins for the Internet test servers, from Debian packages (nginx-light, python3-pyftpdlib),
# all under /tmp/testi and on this machine only:
#  - nginx on 127.0.0.1:8080 serves test.tsti (30 MB, made here, not committed) at 3 MB/s
#    (limit_rate), so one download lasts about ten seconds, as on a real line;
#  - pyftpdlib on 127.0.0.1:2121, user testi, password testi, may write into /tmp/testi/ftp;
#  - a distant host, 192.168.254.2 in the network namespace testi (a veth pair from 192.168.254.1),
#    that answers pings 200 ms late (stubs/distant.py).
# It also links the msdt stand-in (stubs/msdt.sh) to /WINDOWS/system32/msdt.exe, the path that
# C:\WINDOWS\system32\msdt.exe maps to under MONO_IOMAP=all. Running it again restarts the servers.
set -e
dir=/tmp/testi
stubs=$(cd "$(dirname "$0")" && pwd)
mkdir -p $dir/www $dir/ftp
[ -s $dir/www/test.tsti ] || head -c 30000000 /dev/urandom > $dir/www/test.tsti
cat > $dir/nginx.conf <<CONF
pid $dir/nginx.pid;
error_log $dir/nginx.log;
events {}
http {
    access_log off;
    server {
        listen 127.0.0.1:8080;
        root $dir/www;
        limit_rate 3m;
    }
}
CONF
[ -f $dir/nginx.pid ] && kill "$(cat $dir/nginx.pid)" 2>/dev/null && sleep 0.5
/usr/sbin/nginx -c $dir/nginx.conf
[ -f $dir/ftp.pid ] && kill "$(cat $dir/ftp.pid)" 2>/dev/null && sleep 0.5
nohup /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -w -d $dir/ftp -u testi -P testi > $dir/ftp.log 2>&1 &
echo $! > $dir/ftp.pid
if ! ip netns exec testi true 2>/dev/null; then
    ip netns add testi
    ip link add testi0 type veth peer name testi1 netns testi
    ip addr add 192.168.254.1/30 dev testi0
    ip link set testi0 up
    ip netns exec testi ip addr add 192.168.254.2/30 dev testi1
    ip netns exec testi ip link set testi1 up
    ip netns exec testi sh -c 'echo 1 > /proc/sys/net/ipv4/icmp_echo_ignore_all'
fi
[ -f $dir/distant.pid ] && kill "$(cat $dir/distant.pid)" 2>/dev/null && sleep 0.2
nohup ip netns exec testi /usr/bin/python3 "$stubs/distant.py" > $dir/distant.log 2>&1 &
echo $! > $dir/distant.pid
[ -x /WINDOWS/system32/msdt.exe ] || { mkdir -p /WINDOWS/system32; ln -sf "$stubs/msdt.sh" /WINDOWS/system32/msdt.exe; }
for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/2121) 2>/dev/null && exit 0; sleep 0.2; done
echo "FTP server did not start (see $dir/ftp.log)" >&2; exit 1
