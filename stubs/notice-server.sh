#!/bin/bash
# Stand-in for the photo shop's notice server: Python's own static server on this
# machine serves stubs/notice, and /etc/hosts points notice.example at it.
grep -qx "127.0.0.1 notice.example" /etc/hosts || echo "127.0.0.1 notice.example" >> /etc/hosts
python3 -m http.server 80 --bind 127.0.0.1 --directory "$(dirname "$0")/notice" >/dev/null 2>&1 &
for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/80) 2>/dev/null && break; sleep 0.1; done
