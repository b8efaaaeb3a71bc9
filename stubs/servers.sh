#!/usr/bin/env bash
# Stand-ins for the Internet test servers, from Debian packages (nginx-light, python3-pyftpdlib),
# all under /tmp/testi and on this machine only:
#  - nginx on 127.0.0.1:8080 serves test.tsti (30 MB, made here, not committed) at 3 MB/s
#    (limit_rate), so one download lasts about ten seconds, as on a real line;
#  - pyftpdlib on 127.0.0.1:2121, user testi, password testi, may write into /tmp/testi/ftp.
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
[ -x /WINDOWS/system32/msdt.exe ] || { mkdir -p /WINDOWS/system32; ln -sf "$stubs/msdt.sh" /WINDOWS/system32/msdt.exe; }
for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/2121) 2>/dev/null && exit 0; sleep 0.2; done
echo "FTP server did not start (see $dir/ftp.log)" >&2; exit 1
